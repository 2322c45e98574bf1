' Reads a Word document through late-bound automation objects and flattens its data into
' arLoad_Document, one entry per value, each giving table, column, type, length, ISNull flag,
' value and row number. Document variables from tables other than SPR_VAL_OPR and SYSTEM become
' header entries with Row 0. Next, the notes table at bookmark bmTabPRIM is read into a list keyed
' by row number. The main table at bookmark bmTabSPR is read last: each non-empty row yields cell
' entries, copies of the SPR_VAL_OPR variables and fixed key entries, all tagged with a running
' row number. The notes must be collected before the main table, because its extra last column
' looks them up. If a field cannot be described, the error is logged and the function returns
' False at once; otherwise the existence flags are copied onto every entry and it returns True.
Imports ELSANOR.IMPORT_EXPORT_DATA
Imports VB = Microsoft.VisualBasic
Partial Public Class FrmLoadWord
    Inherits System.Windows.Forms.Form

    '++ ШАБЛОН (Unicod) Сбор информации по сч.138
    Private Function FillArrayFieldsSPR_VAL_OPR_138I(ByVal WordApp As Object, ByVal WordDoc As Object, ByVal FileName As String, ByRef arLoad_Document() As strLoad_Document, ByVal sTable As String) As Boolean

        ' The type, table, column, length and ISNull values describe the field about to be
        ' appended. They are reused across all three loops, so every branch must set them before
        ' an entry is written.
        Dim TypeCurItem As String = ""
        Dim NameTableCurItem As String = ""
        Dim NameFieldCurItem As String = ""
        Dim LengthCurItem As Integer = 0
        Dim strISNullCurItem As String = ""
        ' These have no As clause, so the Name, Value and other members of Word's Variable and
        ' Bookmark objects are resolved at run time.
        Dim VariableCurItem, BookmarkCurItem
        ' k is the index of the last filled entry, and -1 means none yet. Every append increments
        ' k and grows the array with ReDim Preserve, so k + 1 is the entry count.
        Dim k As Integer = -1
        Dim strValueCurItemStr As String = ""
        ' Of these flags, only PRExistInfoSchet is ever set to True below. The final loop copies
        ' all of them onto every entry.
        Dim PRExistInfoSchet As Boolean = False     'наличие информации по счету
        Dim PRExistInfoDogovor As Boolean = False   'наличие информации по договорам
        Dim PRExistInfoZaim As Boolean = False      'наличие информации по выданным, полученным, предоставленным ссудам фонду 
        Dim PRExistInfoGraf_Plat As Boolean = False 'наличие информации по графикам выплат
        Dim PRExistInfoGraf_Vozvr As Boolean = False 'наличие информации по возврату ссуды

        Dim PRExistInfoInPart As Boolean = False        'наличие информации Участников банков
        Dim PRExistInfoInPartBanks As Boolean = False        'наличие информации Участников банков финансирующих
        Dim PRExistInfoPS As Boolean = False        'наличие информации по ПС
        Dim PRExistInfoRazresh As Boolean = False   'наличие информации по разрешению на отчуждение материальных ценностей
        Dim PRExistInfoTransh As Boolean = False    'наличие информации по транзитным  ссудам


        ' The result stays False until the last line, so every Exit Function on a field error
        ' reports failure.
        FillArrayFieldsSPR_VAL_OPR_138I = False
        ' After ReDim(0) the array holds one default element. If no entry is added, the caller
        ' still gets an array of length one rather than Nothing.
        ReDim arLoad_Document(0)
        k = -1

        ' A variable name is split at the first "__" into table and column. IndexOf > 0 means a
        ' name that starts with "__" or has no "__" is treated as a plain column of sTable.
        For Each VariableCurItem In WordDoc.Variables
            If VariableCurItem.name.ToString.Trim.IndexOf("__") > 0 Then
                NameTableCurItem = VariableCurItem.name.ToString.Trim.Substring(0, VariableCurItem.name.ToString.Trim.IndexOf("__"))
                ' The column is the text after "__". For "SCHET__KODV", "__" is at index 5, so
                ' Substring(7, 11 - 7) gives "KODV".
                NameFieldCurItem = VariableCurItem.Name.ToString.Trim.Substring(VariableCurItem.Name.ToString.Trim.IndexOf("__") + 2, VariableCurItem.Name.ToString.Trim.Length - (VariableCurItem.Name.ToString.Trim.IndexOf("__") + 2))
            Else
                NameTableCurItem = sTable
                NameFieldCurItem = VariableCurItem.Name.ToString.Trim
            End If

            ' SPR_VAL_OPR variables are skipped here because they are added again for each table
            ' row further down. SYSTEM variables are never loaded. An unprefixed name is skipped
            ' as well when sTable is one of these two names.
            If Not (NameTableCurItem = "SPR_VAL_OPR" Or NameTableCurItem = "SYSTEM") Then

                If NameTableCurItem = "SCHET" Then
                    PRExistInfoSchet = True
                End If

                ' TELEX is described inline as varchar of length 40 with ISNull "0", and it is
                ' moved to table RESIDENTS whatever its prefix was. The database lookup is not
                ' used for it.
                If NameFieldCurItem = "TELEX" Then
                    TypeCurItem = "varchar"
                    LengthCurItem = 40
                    strISNullCurItem = "0"
                    NameFieldCurItem = "TELEX"
                    NameTableCurItem = "RESIDENTS"
                Else
                    ' GetTypeCurItemFromDBTable returns the type name and fills LengthCurItem and
                    ' strISNullCurItem by reference. A negative length means the column could not
                    ' be described, and the returned text is then shown as the error detail.
                    TypeCurItem = GetTypeCurItemFromDBTable(NameFieldCurItem, NameTableCurItem, LengthCurItem, strISNullCurItem)
                End If

                ' On failure the message is shown and also written to the log stream sw, and the
                ' function exits with False. Entries appended before the failure remain in the
                ' array.
                If LengthCurItem < 0 Then
                    'ошибка при разборе поля 
                    MsgError("Ошибка при разборе поля " & GetDescField(VariableCurItem.Name, sTable) & _
                    " из файла " & FileName & Chr(13) & Chr(10) & TypeCurItem, Me.Text)

                    Call WriteError(sw, "Ошибка при разборе поля " & GetDescField(VariableCurItem.Name, sTable) & " из файла " & FileName, TypeCurItem)
                    Call WriteTab(sw)
                    Call WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                    Exit Function
                End If

                ' A value of 810 in SCHET.KODV is stored as 643. Every other value is stored as
                ' its string form, unchanged.
                If NameTableCurItem = "SCHET" And NameFieldCurItem = "KODV" And VariableCurItem.value.ToString = "810" Then
                    strValueCurItemStr = "643"
                Else
                    strValueCurItemStr = VariableCurItem.value.ToString
                End If

                ' Header entries get Row 0, which keeps them apart from table-row entries; those
                ' are numbered from 1 upward.
                k = k + 1
                ReDim Preserve arLoad_Document(k)
                arLoad_Document(k).NameField = VariableCurItem.name.ToString
                arLoad_Document(k).NameColumn = NameFieldCurItem
                arLoad_Document(k).NameTable = NameTableCurItem
                arLoad_Document(k).Length = LengthCurItem
                arLoad_Document(k).Type = TypeCurItem
                arLoad_Document(k).ISNull = strISNullCurItem
                arLoad_Document(k).Value = strValueCurItemStr
                arLoad_Document(k).Row = 0

                ' The flags are written as False here and overwritten by the final loop, so their
                ' value at this point does not matter.
                arLoad_Document(k).PRExistInfoSchet = False

                arLoad_Document(k).PRExistInfoInPart = False
                arLoad_Document(k).PRExistInfoInPartBanks = False

                arLoad_Document(k).PRExistInfoPS = False
                arLoad_Document(k).PRExistInfoDogovor = False
                arLoad_Document(k).PRExistInfoRazresh = False
                arLoad_Document(k).PRExistInfoTransh = False
                arLoad_Document(k).PRExistInfoZaim = False
                arLoad_Document(k).PRExistInfoGraf_Plat = False
                arLoad_Document(k).PRExistInfoGraf_Vozvr = False
                ' LoadDoc records the sTable this entry was loaded for, on every entry.
                arLoad_Document(k).LoadDoc = sTable
            End If
        Next

        Dim icur As Integer
        Dim row As Integer
        Dim irow As Integer = 0

        Dim strCellText As String = ""
        Dim rowBeforeCell As Integer = 0
        Dim strValText1 As String = ""
        Dim strValText2 As String = ""
        Dim prPunkt As Boolean = False

        'собираем информацию из прочих бракетов
        Dim stPrimArr As stPRIM() = Nothing
        ' The counter starts at -1, so stPrimArr stays Nothing when the notes table has no
        ' non-empty row. The lookup below checks for that case.
        Dim ns_stPrimArr As Integer = -1
        Dim strValText As String = ""

        ' Bookmark names are compared trimmed and upper-cased, but the table is then fetched by
        ' the exact name "bmTabPRIM".
        For Each BookmarkCurItem In WordDoc.Bookmarks
            If BookmarkCurItem.NAME.ToString.Trim.ToUpper = "bmTabPRIM".ToUpper Then

                ' Selecting the bookmark makes Selection.Tables.Item(1) the table that holds it.
                ' As a side effect, this moves the Word selection.
                WordDoc.Bookmarks("bmTabPRIM").Select()
                With WordApp.Selection.Tables.Item(1)
                    ' Row 1 is skipped as the header. A row is kept only if at least one of its
                    ' cells has non-blank text.
                    For row = 2 To .Rows.Count
                        prPunkt = False
                        For icur = 1 To .Columns.Count
                            ' Cell text is passed through DeleteSystemSymbol before the blank
                            ' check, so only the cleaned text counts.
                            strCellText = DeleteSystemSymbol(.Cell(row, icur).Range.Text, False)

                            If strCellText.Trim.Length > 0 Then
                                prPunkt = True
                                Exit For
                            End If
                        Next

                        If prPunkt Then
                            ns_stPrimArr = ns_stPrimArr + 1
                            ReDim Preserve stPrimArr(ns_stPrimArr)

                            ' Column 1 is kept as text and later compared with irow.ToString. A
                            ' note is therefore attached only when this text equals the counter's
                            ' digits exactly.
                            stPrimArr(ns_stPrimArr).Row = DeleteSystemSymbol(.Cell(row, 1).Range.Text, False)
                            stPrimArr(ns_stPrimArr).Prim = DeleteSystemSymbol(.Cell(row, 2).Range.Text, False)
                        End If
                    Next
                End With
            End If
        Next


        ' The main table is read only after the notes list is complete, because its extra last
        ' column needs that list.
        For Each BookmarkCurItem In WordDoc.Bookmarks
            If BookmarkCurItem.NAME.ToString.Trim.ToUpper = "bmTabSPR".ToUpper Then
                WordDoc.Bookmarks("bmTabSPR").Select()
                With WordApp.Selection.Tables.Item(1)
                    'строки
                    irow = 1
                    ' rowBeforeCell starts at 4, so table row 4 keeps irow = 1, and each later
                    ' non-empty row adds one at its first column. With rows 4, 5 and 7 filled,
                    ' irow is 1, 2 and 3; if row 4 is blank, the first filled row gets 2.
                    rowBeforeCell = 4
                    'цикл по строкам таблицы
                    For row = 4 To .Rows.Count
                        prPunkt = False
                        'цикл по столбцам
                        For icur = 2 To .Columns.Count
                            ' The blank check starts at column 2, so a row holding only a sequence
                            ' number in column 1 is not treated as data.
                            strCellText = DeleteSystemSymbol(.Cell(row, icur).Range.Text, False)

                            If strCellText.Trim.Length > 0 Then
                                prPunkt = True
                                Exit For
                            End If
                        Next


                        If prPunkt Then
                            ' The loop runs one column past the table's last column. That extra
                            ' column carries the row's note from stPrimArr, matched by irow, or an
                            ' empty string if no note matches.
                            For icur = 1 To .Columns.Count + 1
                                'столбец за последним - примечание к строке
                                If icur = .Columns.Count + 1 Then
                                    strCellText = ""
                                    If Not (stPrimArr Is Nothing) Then
                                        For Each stPrimCurItem In stPrimArr
                                            ' The match is exact text equality. For example, a
                                            ' notes row numbered "02" never matches irow 2.
                                            If stPrimCurItem.Row = irow.ToString Then
                                                strCellText = stPrimCurItem.Prim
                                                Exit For
                                            End If
                                        Next
                                    End If
                                Else
                                    strCellText = DeleteSystemSymbol(.Cell(row, icur).Range.Text, False)
                                End If


                                ' Column 12 is read ahead while at column 10, because column 10's
                                ' mapping depends on it. strValText keeps its previous value until
                                ' column 10 of the next row is reached.
                                If icur = 10 Then
                                    strValText = DeleteSystemSymbol(.Cell(row, icur + 2).Range.Text, False)
                                End If

                                'при смене строки сохраняем инфу предыдущей строки
                                If rowBeforeCell <> row Then
                                    'инфа
                                    irow = irow + 1
                                    ' Every column of a row passes here, but only the first column
                                    ' after a row change moves the counter. All entries of one row
                                    ' therefore share one irow.
                                    rowBeforeCell = row
                                End If

                                ' The table and column are reset for each column. Columns 3 and
                                ' 11, and any index not listed, keep an empty column name and
                                ' produce no entry.
                                NameTableCurItem = "SPR_VAL_OPR"
                                NameFieldCurItem = ""

                                ' The extra note column falls under PRIM only when the table has
                                ' 15 columns, because its index is then 16. With 16 real columns,
                                ' column 16 is mapped to PRIM and the extra column 17 is dropped.
                                Select Case icur
                                    Case 1
                                        NameFieldCurItem = "NPP"
                                    Case 2
                                        NameFieldCurItem = "N_UVED"
                                    Case 4
                                        NameFieldCurItem = "D_UVED"
                                    Case 5
                                        NameFieldCurItem = "D_SPR"
                                    Case 6
                                        NameFieldCurItem = "DIRECTION"
                                    Case 7
                                        NameFieldCurItem = "KODOP"
                                    Case 8
                                        NameFieldCurItem = "VALP"
                                        ' VALP is kept trimmed and SUMP untrimmed, so that VALK
                                        ' and SUMK can fall back to them. For example, VALP "USD"
                                        ' with a blank VALK stores VALK as "USD".
                                        strValText1 = strCellText.Trim
                                    Case 9
                                        NameFieldCurItem = "SUMP"
                                        strValText2 = strCellText
                                    Case 10
                                        ' If column 12 holds text, column 10 is the N_DOG column
                                        ' of SPR_VAL_OPR. If column 12 is blank, column 10 becomes
                                        ' N_PS in table PS.
                                        If strValText.Trim.Length > 0 Then
                                            NameFieldCurItem = "N_DOG"
                                        Else
                                            NameFieldCurItem = "N_PS"
                                            NameTableCurItem = "PS"
                                        End If
                                    Case 12
                                        NameFieldCurItem = "D_DOG"
                                    Case 13
                                        NameFieldCurItem = "VALK"
                                        If strCellText.Trim.Length = 0 Then strCellText = strValText1
                                    Case 14
                                        NameFieldCurItem = "SUMK"
                                        If strCellText.Trim.Length = 0 Then strCellText = strValText2
                                    Case 15
                                        NameFieldCurItem = "D_OZHID"
                                    Case 16
                                        NameFieldCurItem = "PRIM"
                                End Select

                                If NameFieldCurItem.Trim.Length > 0 Then

                                    ' The lookup runs against NameTableCurItem, which for column
                                    ' 10 may be PS instead of SPR_VAL_OPR.
                                    TypeCurItem = GetTypeCurItemFromDBTable(NameFieldCurItem, NameTableCurItem, LengthCurItem, strISNullCurItem)

                                    ' After the lookup, N_PS has its ISNull flag forced to "1",
                                    ' replacing whatever the lookup returned.
                                    If NameFieldCurItem = "N_PS" Then
                                        strISNullCurItem = "1"
                                    End If

                                    If LengthCurItem < 0 Then
                                        'ошибка при разборе поля 
                                        MsgError("Ошибка при разборе поля " & GetDescField(NameFieldCurItem, NameTableCurItem) & _
                                        " из файла " & FileName & Chr(13) & Chr(10) & TypeCurItem, Me.Text)

                                        Call WriteError(sw, "Ошибка при разборе поля " & GetDescField(NameFieldCurItem, NameTableCurItem) & " из файла " & FileName, TypeCurItem)
                                        Call WriteTab(sw)
                                        Call WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                                        Exit Function
                                    End If

                                    k = k + 1
                                    ReDim Preserve arLoad_Document(k)
                                    ' NameField is built in the same TABLE__COLUMN form that
                                    ' document variable names use, for example SPR_VAL_OPR__SUMP.
                                    arLoad_Document(k).NameField = NameTableCurItem & "__" & NameFieldCurItem
                                    arLoad_Document(k).NameColumn = NameFieldCurItem
                                    arLoad_Document(k).NameTable = NameTableCurItem
                                    arLoad_Document(k).Length = LengthCurItem
                                    arLoad_Document(k).Type = TypeCurItem
                                    arLoad_Document(k).ISNull = strISNullCurItem
                                    arLoad_Document(k).Value = strCellText
                                    arLoad_Document(k).Row = irow
                                    arLoad_Document(k).PRExistInfoSchet = False
                                    arLoad_Document(k).PRExistInfoInPart = False
                                    arLoad_Document(k).PRExistInfoInPartBanks = False
                                    arLoad_Document(k).PRExistInfoPS = False
                                    arLoad_Document(k).PRExistInfoDogovor = False
                                    arLoad_Document(k).PRExistInfoRazresh = False
                                    arLoad_Document(k).PRExistInfoTransh = False
                                    arLoad_Document(k).PRExistInfoZaim = False
                                    arLoad_Document(k).PRExistInfoGraf_Plat = False
                                    arLoad_Document(k).PRExistInfoGraf_Vozvr = False
                                    arLoad_Document(k).LoadDoc = sTable
                                End If
                            Next


                            'Закладки
                            For Each VariableCurItem In WordDoc.Variables
                                ' For each data row, every SPR_VAL_OPR variable is appended again
                                ' with that row's irow, so each row carries its own copy of these
                                ' values. The length is reset before each variable is described.
                                LengthCurItem = 0
                                If VariableCurItem.name.ToString.Trim.IndexOf("__") > 0 Then
                                    NameTableCurItem = VariableCurItem.name.ToString.Trim.Substring(0, VariableCurItem.name.ToString.Trim.IndexOf("__"))
                                    NameFieldCurItem = VariableCurItem.Name.ToString.Trim.Substring(VariableCurItem.Name.ToString.Trim.IndexOf("__") + 2, VariableCurItem.Name.ToString.Trim.Length - (VariableCurItem.Name.ToString.Trim.IndexOf("__") + 2))
                                Else
                                    NameTableCurItem = sTable
                                    NameFieldCurItem = VariableCurItem.Name.ToString.Trim
                                End If
                                ' An unprefixed variable gets table sTable, so it is included here
                                ' only when sTable equals "SPR_VAL_OPR".
                                If NameTableCurItem = "SPR_VAL_OPR" Then
                                    strValueCurItemStr = VariableCurItem.value.ToString
                                    ' The two DOL_UPOLNOMR and two FIO_UPOLNOMR fields are
                                    ' described inline as varchar(100), and U_ISB_ID as
                                    ' varchar(40), all with ISNull "1". Their table is set to
                                    ' sTable instead of the lookup being used.
                                    If NameFieldCurItem = "DOL_UPOLNOMR1" Then
                                        TypeCurItem = "varchar"
                                        LengthCurItem = 100
                                        strISNullCurItem = "1"
                                        NameFieldCurItem = "DOL_UPOLNOMR1"
                                        NameTableCurItem = sTable
                                    ElseIf NameFieldCurItem = "DOL_UPOLNOMR2" Then
                                        TypeCurItem = "varchar"
                                        LengthCurItem = 100
                                        strISNullCurItem = "1"
                                        NameFieldCurItem = "DOL_UPOLNOMR2"
                                        NameTableCurItem = sTable
                                    ElseIf NameFieldCurItem = "FIO_UPOLNOMR1" Then
                                        TypeCurItem = "varchar"
                                        LengthCurItem = 100
                                        strISNullCurItem = "1"
                                        NameFieldCurItem = "FIO_UPOLNOMR1"
                                        NameTableCurItem = sTable
                                    ElseIf NameFieldCurItem = "FIO_UPOLNOMR2" Then
                                        TypeCurItem = "varchar"
                                        LengthCurItem = 100
                                        strISNullCurItem = "1"
                                        NameFieldCurItem = "FIO_UPOLNOMR2"
                                        NameTableCurItem = sTable
                                    ElseIf NameFieldCurItem = "U_ISB_ID" Then
                                        TypeCurItem = "varchar"
                                        LengthCurItem = 40
                                        strISNullCurItem = "1"
                                        NameFieldCurItem = "U_ISB_ID"
                                        NameTableCurItem = sTable
                                        ' The row number is appended so that each row gets a
                                        ' distinct value. For example, "AB" on row 3 becomes
                                        ' "AB3", while an empty value stays empty.
                                        If strValueCurItemStr.Trim.Length > 0 Then
                                            strValueCurItemStr = strValueCurItemStr & CType(irow, String)
                                        End If
                                    Else
                                        TypeCurItem = GetTypeCurItemFromDBTable(NameFieldCurItem, NameTableCurItem, LengthCurItem, strISNullCurItem)
                                    End If

                                    ' An error here names the field through GetDescField with the
                                    ' raw variable name and sTable, not with the split table and
                                    ' column.
                                    If LengthCurItem < 0 Then
                                        'ошибка при разборе поля 
                                        MsgError("Ошибка при разборе поля " & GetDescField(VariableCurItem.Name, sTable) & _
                                        " из файла " & FileName & Chr(13) & Chr(10) & TypeCurItem, Me.Text)

                                        Call WriteError(sw, "Ошибка при разборе поля " & GetDescField(VariableCurItem.Name, sTable) & " из файла " & FileName, TypeCurItem)
                                        Call WriteTab(sw)
                                        Call WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                                        Exit Function
                                    End If

                                    k = k + 1
                                    ReDim Preserve arLoad_Document(k)
                                    arLoad_Document(k).NameField = VariableCurItem.name.ToString
                                    arLoad_Document(k).NameColumn = NameFieldCurItem
                                    arLoad_Document(k).NameTable = NameTableCurItem
                                    arLoad_Document(k).Length = LengthCurItem
                                    arLoad_Document(k).Type = TypeCurItem
                                    arLoad_Document(k).ISNull = strISNullCurItem
                                    arLoad_Document(k).Value = strValueCurItemStr
                                    arLoad_Document(k).Row = irow
                                    arLoad_Document(k).PRExistInfoSchet = False
                                    arLoad_Document(k).PRExistInfoInPart = False
                                    arLoad_Document(k).PRExistInfoInPartBanks = False
                                    arLoad_Document(k).PRExistInfoPS = False
                                    arLoad_Document(k).PRExistInfoDogovor = False
                                    arLoad_Document(k).PRExistInfoRazresh = False
                                    arLoad_Document(k).PRExistInfoTransh = False
                                    arLoad_Document(k).PRExistInfoZaim = False
                                    arLoad_Document(k).PRExistInfoGraf_Plat = False
                                    arLoad_Document(k).PRExistInfoGraf_Vozvr = False
                                    arLoad_Document(k).LoadDoc = sTable

                                End If
                            Next
                            ' The table is reset because the variable loop may have left
                            ' NameTableCurItem as sTable or as another prefix. The key and flag
                            ' entries below all belong to SPR_VAL_OPR.
                            NameTableCurItem = "SPR_VAL_OPR"

                            'Вставим номер строки
                            k = k + 1
                            ' VO_ID, SPR_ID, NPP and PS_ID are appended once per row as int,
                            ' length 20, value "0". Their NameField is the bare column name. Each
                            ' row therefore has two NPP entries: this one and SPR_VAL_OPR__NPP,
                            ' which holds column 1's text.
                            ReDim Preserve arLoad_Document(k)
                            arLoad_Document(k).NameField = "VO_ID"
                            arLoad_Document(k).NameColumn = "VO_ID"
                            arLoad_Document(k).NameTable = NameTableCurItem
                            arLoad_Document(k).Length = 20
                            arLoad_Document(k).Type = "int"
                            arLoad_Document(k).ISNull = 0
                            arLoad_Document(k).Value = "0"
                            arLoad_Document(k).Row = irow
                            arLoad_Document(k).PRExistInfoSchet = False
                            arLoad_Document(k).PRExistInfoInPart = False
                            arLoad_Document(k).PRExistInfoInPartBanks = False
                            arLoad_Document(k).PRExistInfoPS = False
                            arLoad_Document(k).PRExistInfoDogovor = False
                            arLoad_Document(k).PRExistInfoRazresh = False
                            arLoad_Document(k).PRExistInfoTransh = False
                            arLoad_Document(k).PRExistInfoZaim = False
                            arLoad_Document(k).PRExistInfoGraf_Plat = False
                            arLoad_Document(k).PRExistInfoGraf_Vozvr = False
                            arLoad_Document(k).LoadDoc = sTable

                            'Вставим номер строки
                            k = k + 1
                            ReDim Preserve arLoad_Document(k)
                            arLoad_Document(k).NameField = "SPR_ID"
                            arLoad_Document(k).NameColumn = "SPR_ID"
                            arLoad_Document(k).NameTable = NameTableCurItem
                            arLoad_Document(k).Length = 20
                            arLoad_Document(k).Type = "int"
                            arLoad_Document(k).ISNull = 0
                            arLoad_Document(k).Value = "0"
                            arLoad_Document(k).Row = irow
                            arLoad_Document(k).PRExistInfoSchet = False
                            arLoad_Document(k).PRExistInfoInPart = False
                            arLoad_Document(k).PRExistInfoInPartBanks = False
                            arLoad_Document(k).PRExistInfoPS = False
                            arLoad_Document(k).PRExistInfoDogovor = False
                            arLoad_Document(k).PRExistInfoRazresh = False
                            arLoad_Document(k).PRExistInfoTransh = False
                            arLoad_Document(k).PRExistInfoZaim = False
                            arLoad_Document(k).PRExistInfoGraf_Plat = False
                            arLoad_Document(k).PRExistInfoGraf_Vozvr = False
                            arLoad_Document(k).LoadDoc = sTable

                            'Вставим номер строки
                            k = k + 1
                            ReDim Preserve arLoad_Document(k)
                            arLoad_Document(k).NameField = "NPP"
                            arLoad_Document(k).NameColumn = "NPP"
                            arLoad_Document(k).NameTable = NameTableCurItem
                            arLoad_Document(k).Length = 20
                            arLoad_Document(k).Type = "int"
                            arLoad_Document(k).ISNull = 0
                            arLoad_Document(k).Value = "0"
                            arLoad_Document(k).Row = irow
                            arLoad_Document(k).PRExistInfoSchet = False
                            arLoad_Document(k).PRExistInfoInPart = False
                            arLoad_Document(k).PRExistInfoInPartBanks = False
                            arLoad_Document(k).PRExistInfoPS = False
                            arLoad_Document(k).PRExistInfoDogovor = False
                            arLoad_Document(k).PRExistInfoRazresh = False
                            arLoad_Document(k).PRExistInfoTransh = False
                            arLoad_Document(k).PRExistInfoZaim = False
                            arLoad_Document(k).PRExistInfoGraf_Plat = False
                            arLoad_Document(k).PRExistInfoGraf_Vozvr = False
                            arLoad_Document(k).LoadDoc = sTable

                            'Вставим номер строки
                            k = k + 1
                            ReDim Preserve arLoad_Document(k)
                            arLoad_Document(k).NameField = "PS_ID"
                            arLoad_Document(k).NameColumn = "PS_ID"
                            arLoad_Document(k).NameTable = NameTableCurItem
                            arLoad_Document(k).Length = 20
                            arLoad_Document(k).Type = "int"
                            arLoad_Document(k).ISNull = 0
                            arLoad_Document(k).Value = "0"
                            arLoad_Document(k).Row = irow
                            arLoad_Document(k).PRExistInfoSchet = False
                            arLoad_Document(k).PRExistInfoInPart = False
                            arLoad_Document(k).PRExistInfoInPartBanks = False
                            arLoad_Document(k).PRExistInfoPS = False
                            arLoad_Document(k).PRExistInfoDogovor = False
                            arLoad_Document(k).PRExistInfoRazresh = False
                            arLoad_Document(k).PRExistInfoTransh = False
                            arLoad_Document(k).PRExistInfoZaim = False
                            arLoad_Document(k).PRExistInfoGraf_Plat = False
                            arLoad_Document(k).PRExistInfoGraf_Vozvr = False
                            arLoad_Document(k).LoadDoc = sTable

                            'Вставим признак 138
                            k = k + 1
                            ' PRIZ_138 is a char(1) entry with value "1", added for every row.
                            ' Unlike the key entries above, its NameField uses the TABLE__COLUMN
                            ' form.
                            ReDim Preserve arLoad_Document(k)
                            arLoad_Document(k).NameField = NameTableCurItem & "__" & "PRIZ_138"
                            arLoad_Document(k).NameColumn = "PRIZ_138"
                            arLoad_Document(k).NameTable = NameTableCurItem
                            arLoad_Document(k).Length = 1
                            arLoad_Document(k).Type = "char"
                            arLoad_Document(k).ISNull = 0
                            arLoad_Document(k).Value = "1"
                            arLoad_Document(k).Row = irow
                            arLoad_Document(k).PRExistInfoSchet = False
                            arLoad_Document(k).PRExistInfoInPart = False
                            arLoad_Document(k).PRExistInfoInPartBanks = False
                            arLoad_Document(k).PRExistInfoPS = False
                            arLoad_Document(k).PRExistInfoDogovor = False
                            arLoad_Document(k).PRExistInfoRazresh = False
                            arLoad_Document(k).PRExistInfoTransh = False
                            arLoad_Document(k).PRExistInfoZaim = False
                            arLoad_Document(k).PRExistInfoGraf_Plat = False
                            arLoad_Document(k).PRExistInfoGraf_Vozvr = False
                            arLoad_Document(k).LoadDoc = sTable

                        End If
                    Next
                End With
            End If
        Next

        ' The loop covers indices 0 to k, so it sets the existence flags on every entry, header
        ' and row entries alike. For example, a single SCHET-prefixed variable makes
        ' PRExistInfoSchet True on all entries. With k = -1 the loop does not run, and the default
        ' element from ReDim(0) stays untouched.
        For row = 0 To k
            arLoad_Document(row).PRExistInfoSchet = PRExistInfoSchet

            arLoad_Document(row).PRExistInfoInPart = PRExistInfoInPart
            arLoad_Document(row).PRExistInfoInPartBanks = PRExistInfoInPartBanks

            arLoad_Document(row).PRExistInfoPS = PRExistInfoPS
            arLoad_Document(row).PRExistInfoDogovor = PRExistInfoDogovor
            arLoad_Document(row).PRExistInfoRazresh = PRExistInfoRazresh
            arLoad_Document(row).PRExistInfoTransh = PRExistInfoTransh
            arLoad_Document(row).PRExistInfoZaim = PRExistInfoZaim
            arLoad_Document(row).PRExistInfoGraf_Plat = PRExistInfoGraf_Plat
            arLoad_Document(row).PRExistInfoGraf_Vozvr = PRExistInfoGraf_Vozvr
        Next

        ' This line is reached only when no field description failed in any of the three loops.
        FillArrayFieldsSPR_VAL_OPR_138I = True

    End Function
End Class
