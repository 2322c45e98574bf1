' Builds an in-memory list of field descriptors from an open Word document, so that the caller can
' load or check its contents against database tables. FillArrayFieldsPS first turns each document
' variable into an entry. The entry's table and column come from the variable name, and its type,
' length and nullability are either fixed in code or looked up through
' IMPORT_EXPORT_DATA.GetTypeCurItemFromDBTable. It then appends two fixed PS entries and walks the
' bookmarks that mark known tables, turning each non-empty table row into numbered entries.
' Presence flags gathered along the way are written into every entry at the end, and a failed
' lookup stops the build, reports to the user and to sw, and returns False.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient

Partial Public Class FrmLoadWord
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills arLoad_Document with one descriptor per document variable, per stored table cell and
    ''' per aggregated services column, and returns True when every type lookup succeeded. WordApp
    ''' must be the Word application showing WordDoc, because each table is reached by selecting its
    ''' bookmark and reading WordApp.Selection. sTable is the table used for variables without a
    ''' prefix, and it is stored in LoadDoc of every entry. On a failed lookup the result is False,
    ''' and the array keeps only the entries appended before the failure.
    ''' </summary>
    Private Function FillArrayFieldsPS(ByVal WordApp As Object, ByVal WordDoc As Object, ByVal FileName As String, ByRef arLoad_Document() As IMPORT_EXPORT_DATA.strLoad_Document, ByVal sTable As String) As Boolean
        Dim sTypeCur As String
        Dim sNameTabCur As String
        Dim sNameFieldCur As String
        Dim iLengthCur As Integer
        Dim sISNullCur As String
        ' Loop item reused for both passes: first over WordDoc.Variables, then over
        ' WordDoc.Bookmarks.
        Dim bmCur As Object

        '---сделано для того чтобы можно было получать значение bmTabRAZRESH.cell(4, 4)
        Dim iIndexRowCur As Integer
        Dim iIndexColumnCur As Integer

        ' Row number stored in Row of table entries. It counts only the non-empty rows of the
        ' current table and restarts from zero for each table.
        Dim iIndexRow As Integer
        ' Word row index for which iIndexRow was last advanced, so that the number grows once per
        ' row and not once per cell.
        Dim iIndexRowPrev As Integer

        Dim WordTableCur As Object
        Dim sValueBufCur As String
        Dim iCountColumns As Integer
        Dim iCountRows As Integer
        Dim sValue As String
        ' Index of the last used element of arLoad_Document. It starts at -1 so that the first
        ' append lands at index 0.
        Dim iMaxIndexArray As Integer
        ' Value of the DOGOVOR__KVALK variable, taken during the variable pass and later stored in
        ' the virtual extra column added to RAZRESH and TRANSH rows.
        Dim sKVALKCur As String
        ' Document-wide presence flags. The table flags are raised during the passes, and at the
        ' end they are copied into every entry, replacing the False values each entry gets when
        ' appended.
        Dim bPrExistInfoSchet As Boolean
        Dim bPrExistInfoPS As Boolean
        Dim bPrExistInfoInPart As Boolean
        Dim bPrExistInfoInPartBanks As Boolean
        Dim bPrExistInfoRazresh As Boolean
        Dim bPRExistInfoDogovor As Boolean
        Dim bPRExistInfoTransh As Boolean
        Dim bPrExistInfoZaim As Boolean
        Dim bPRExistInfoGraf_Plat As Boolean
        Dim bPRExistInfoGraf_Vozvr As Boolean
        ' True when at least one examined cell of the current row is non-blank after
        ' DeleteSystemSymbol. Rows left False are skipped entirely and get no row number.
        Dim bPrExistColumnValue As Boolean
        ' Per-row guard in the F2_R64 table, so that a row produces at most one VALK entry, taken
        ' from column 2 or else from column 5.
        Dim bPrExistValkVozvr As Boolean

        ' The return value stays False on every early exit; only the last statement sets it to
        ' True.
        FillArrayFieldsPS = False

        sTypeCur = ""
        sNameTabCur = ""
        sNameFieldCur = ""
        iLengthCur = 0
        sISNullCur = ""
        sKVALKCur = ""
        bPRExistInfoDogovor = False
        bPrExistInfoPS = False
        bPrExistInfoInPart = False
        bPrExistInfoInPartBanks = False
        bPrExistInfoRazresh = False
        bPRExistInfoTransh = False
        bPrExistInfoZaim = False
        bPRExistInfoGraf_Plat = False
        bPRExistInfoGraf_Vozvr = False
        bPrExistInfoSchet = False

        ' Leaves a single default element so that the array is never Nothing. The first ReDim
        ' Preserve to index 0 reuses that slot instead of adding after it.
        ReDim arLoad_Document(0)

        iMaxIndexArray = -1


        For Each BmCur In WordDoc.Variables 'ПРОХОДИМ ПО ВСЕМ bmCur в ФАЙЛЕ
            ' Variable names have the form TABLE__FIELD or just FIELD. IndexOf("__") <= 0 covers
            ' both a missing separator and one at position 0, and in both cases the whole trimmed
            ' name becomes the column and sTable becomes the table.
            If BmCur.name.ToString.Trim.IndexOf("__") <= 0 Then
                sNameTabCur = sTable
                sNameFieldCur = BmCur.Name.ToString.Trim
            Else
                sNameTabCur = BmCur.Name.ToString.Trim.Substring(0, BmCur.Name.ToString.Trim.IndexOf("__"))
                ' Everything after the separator is the column. Example: "DOGOVOR__KVALK" has "__"
                ' at index 7, so the table is the first 7 characters and the field starts at 9
                ' with length 14 - 9 = 5, giving "KVALK".
                sNameFieldCur = BmCur.Name.ToString.Trim.Substring(BmCur.Name.ToString.Trim.IndexOf("__") + 2, BmCur.Name.ToString.Trim.Length - (BmCur.Name.ToString.Trim.IndexOf("__") + 2))
            End If

            ' The order of variables does not matter here, because the whole variable pass
            ' finishes before any table is read.
            If sNameTabCur = "DOGOVOR" And sNameFieldCur = "KVALK" Then sKVALKCur = BmCur.value.ToString

            ' SYSTEM variables produce no entry and raise no flag.
            If sNameTabCur <> "SYSTEM" Then
                ' These flags record only that a variable for the table exists; an empty value
                ' still raises them.
                If sNameTabCur = "SCHET" Then
                    bPrExistInfoSchet = True
                ElseIf sNameTabCur = "IN_PART" Then
                    bPrExistInfoInPart = True
                ElseIf sNameTabCur = "IN_PART_BANKS" Then
                    bPrExistInfoInPartBanks = True
                ElseIf sNameTabCur = "DOGOVOR" Then
                    bPRExistInfoDogovor = True
                End If

                ' A few field names get fixed metadata and a forced table regardless of any
                ' prefix. For example, "X__TELEX" is stored for table RESIDENTS, and the UPOLNOMR
                ' and DOPSOGL names go to PS. NameField still keeps the original variable name, so
                ' the entry can be matched back to the document.
                Select Case sNameFieldCur
                    Case "TELEX"
                        sTypeCur = "varchar"
                        iLengthCur = 40
                        sISNullCur = "0"
                        sNameFieldCur = "TELEX"
                        sNameTabCur = "RESIDENTS"
                    Case "DOL_UPOLNOMR1"
                        sTypeCur = "varchar"
                        iLengthCur = 100
                        sISNullCur = "1"
                        sNameFieldCur = "DOL_UPOLNOMR1"
                        sNameTabCur = "PS"
                    Case "DOL_UPOLNOMR2"
                        sTypeCur = "varchar"
                        iLengthCur = 100
                        sISNullCur = "1"
                        sNameFieldCur = "DOL_UPOLNOMR2"
                        sNameTabCur = "PS"
                    Case "FIO_UPOLNOMR1"
                        sTypeCur = "varchar"
                        iLengthCur = 100
                        sISNullCur = "1"
                        sNameFieldCur = "FIO_UPOLNOMR1"
                        sNameTabCur = "PS"
                    Case "FIO_UPOLNOMR2"
                        sTypeCur = "varchar"
                        iLengthCur = 100
                        sISNullCur = "1"
                        sNameFieldCur = "FIO_UPOLNOMR2"
                        sNameTabCur = "PS"
                    Case "D_DOPSOGL"
                        sTypeCur = "smalldatetime"
                        iLengthCur = 10
                        sISNullCur = "1"
                        sNameFieldCur = "D_DOPSOGL"
                        sNameTabCur = "PS"
                    Case "N_DOPSOGL"
                        sTypeCur = "varchar"
                        iLengthCur = 100
                        sISNullCur = "1"
                        sNameFieldCur = "N_DOPSOGL"
                        sNameTabCur = "PS"
                    Case "PS"
                    Case Else
                        ' Returns the type as text. The code after this call reads iLengthCur and
                        ' sISNullCur as set by the lookup, and a negative length is treated as a
                        ' failed lookup, with the returned text then shown as the error detail.
                        sTypeCur = IMPORT_EXPORT_DATA.GetTypeCurItemFromDBTable(sNameFieldCur, sNameTabCur, iLengthCur, sISNullCur)
                End Select

                ' On failure the user sees a message box, and sw gets an error line, a tab and a
                ' line saying that loading of this file was stopped. The description is built from
                ' the raw variable name and sTable, not from the split table and column.
                If iLengthCur < 0 Then
                    Common.MsgError("Ошибка при разборе поля " & IMPORT_EXPORT_DATA.GetDescField(BmCur.Name, sTable) & " из файла " & FileName & Chr(13) & Chr(10) & sTypeCur, Me.Text)
                    IMPORT_EXPORT_DATA.WriteError(sw, "Ошибка при разборе поля " & IMPORT_EXPORT_DATA.GetDescField(BmCur.Name, sTable) & " из файла " & FileName, sTypeCur)
                    IMPORT_EXPORT_DATA.WriteTab(sw)
                    IMPORT_EXPORT_DATA.WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                    ' Returns False and leaves the entries appended so far in arLoad_Document.
                    Exit Function
                End If

                ' Grows the array by one for each entry, and ReDim Preserve keeps the earlier
                ' ones. The presence flags set here are placeholders that the final loop
                ' overwrites.
                iMaxIndexArray = iMaxIndexArray + 1
                ReDim Preserve arLoad_Document(iMaxIndexArray)
                arLoad_Document(iMaxIndexArray).NameField = BmCur.name.ToString
                arLoad_Document(iMaxIndexArray).NameColumn = sNameFieldCur
                arLoad_Document(iMaxIndexArray).NameTable = sNameTabCur
                arLoad_Document(iMaxIndexArray).Length = iLengthCur
                arLoad_Document(iMaxIndexArray).Type = sTypeCur
                arLoad_Document(iMaxIndexArray).ISNull = sISNullCur
                ' Value is the variable's text as it is held in the document, without trimming or
                ' conversion.
                arLoad_Document(iMaxIndexArray).Value = BmCur.value.ToString
                arLoad_Document(iMaxIndexArray).PrExistInfoSchet = False
                arLoad_Document(iMaxIndexArray).PrExistInfoInPart = False
                arLoad_Document(iMaxIndexArray).PrExistInfoInPartBanks = False
                arLoad_Document(iMaxIndexArray).PrExistInfoPS = False
                arLoad_Document(iMaxIndexArray).PRExistInfoDogovor = False
                arLoad_Document(iMaxIndexArray).PrExistInfoRazresh = False
                arLoad_Document(iMaxIndexArray).PRExistInfoTransh = False
                arLoad_Document(iMaxIndexArray).PrExistInfoZaim = False
                arLoad_Document(iMaxIndexArray).PRExistInfoGraf_Plat = False
                arLoad_Document(iMaxIndexArray).PRExistInfoGraf_Vozvr = False
                ' LoadDoc holds sTable for every entry, including entries whose NameTable came
                ' from a prefix.
                arLoad_Document(iMaxIndexArray).LoadDoc = sTable
            End If
        Next BmCur

        ' DOG_ID and DOG_NPP are always appended after the variable entries and before any table
        ' entries, with value "0", type int and table PS. A successful result therefore holds at
        ' least these two entries, even for a document with no variables.
        iMaxIndexArray = iMaxIndexArray + 1
        ReDim Preserve arLoad_Document(iMaxIndexArray)
        arLoad_Document(iMaxIndexArray).NameField = "DOG_ID"
        arLoad_Document(iMaxIndexArray).NameColumn = "DOG_ID"
        arLoad_Document(iMaxIndexArray).NameTable = "PS"
        arLoad_Document(iMaxIndexArray).Length = 20
        arLoad_Document(iMaxIndexArray).Type = "int"
        arLoad_Document(iMaxIndexArray).ISNull = 0
        arLoad_Document(iMaxIndexArray).Value = "0"
        arLoad_Document(iMaxIndexArray).PrExistInfoSchet = False
        arLoad_Document(iMaxIndexArray).PrExistInfoInPart = False
        arLoad_Document(iMaxIndexArray).PrExistInfoInPartBanks = False
        arLoad_Document(iMaxIndexArray).PrExistInfoPS = False
        arLoad_Document(iMaxIndexArray).PRExistInfoDogovor = False
        arLoad_Document(iMaxIndexArray).PrExistInfoRazresh = False
        arLoad_Document(iMaxIndexArray).PRExistInfoTransh = False
        arLoad_Document(iMaxIndexArray).PrExistInfoZaim = False
        arLoad_Document(iMaxIndexArray).PRExistInfoGraf_Plat = False
        arLoad_Document(iMaxIndexArray).PRExistInfoGraf_Vozvr = False
        arLoad_Document(iMaxIndexArray).LoadDoc = sTable

        ' Second fixed entry, identical to DOG_ID apart from its name and column.
        iMaxIndexArray = iMaxIndexArray + 1
        ReDim Preserve arLoad_Document(iMaxIndexArray)
        arLoad_Document(iMaxIndexArray).NameField = "DOG_NPP"
        arLoad_Document(iMaxIndexArray).NameColumn = "DOG_NPP"
        arLoad_Document(iMaxIndexArray).NameTable = "PS"
        arLoad_Document(iMaxIndexArray).Length = 20
        arLoad_Document(iMaxIndexArray).Type = "int"
        arLoad_Document(iMaxIndexArray).ISNull = 0
        arLoad_Document(iMaxIndexArray).Value = "0"
        arLoad_Document(iMaxIndexArray).PrExistInfoSchet = False
        arLoad_Document(iMaxIndexArray).PrExistInfoInPart = False
        arLoad_Document(iMaxIndexArray).PrExistInfoInPartBanks = False
        arLoad_Document(iMaxIndexArray).PrExistInfoPS = False
        arLoad_Document(iMaxIndexArray).PRExistInfoDogovor = False
        arLoad_Document(iMaxIndexArray).PrExistInfoRazresh = False
        arLoad_Document(iMaxIndexArray).PRExistInfoTransh = False
        arLoad_Document(iMaxIndexArray).PrExistInfoZaim = False
        arLoad_Document(iMaxIndexArray).PRExistInfoGraf_Plat = False
        arLoad_Document(iMaxIndexArray).PRExistInfoGraf_Vozvr = False
        arLoad_Document(iMaxIndexArray).LoadDoc = sTable

        '-----------Занесение значений в Массив информации о таблице Ссудного счета (Сведения о выданных суммах) 
        '----- Определение наличия заполнения таблицы и если таковая есть, то заполнение ее.
        sValue = ""
        iIndexRow = 0
        iIndexRowPrev = 0
        bPrExistColumnValue = False

        ' Second pass: only bookmarks whose names contain "bmTab" (a case-sensitive test) are
        ' considered. The specific table is then chosen by a case-insensitive comparison, and any
        ' other bmTab bookmark is ignored.
        For Each BmCur In WordDoc.Bookmarks
            If BmCur.name.ToString.Trim.IndexOf("bmTab") >= 0 Then

                If (BmCur.NAME.ToString.Trim.ToUpper = "bmTabRAZRESH".ToUpper) Then
                    ' Selecting the bookmark moves the Word selection, and the first table inside
                    ' that selection is taken as the data table. This is why WordApp and WordDoc
                    ' must belong together.
                    WordDoc.Bookmarks("bmTabRAZRESH").Select()

                    WordTableCur = WordApp.Selection.Tables.Item(1)


                    ' All RAZRESH cells look up their metadata against this table name.
                    sNameTabCur = "RAZRESH"
                    ' The first row holding a value gets Row 1. Each later row holding a value
                    ' takes the next number, and rows skipped as empty leave no gap: with row 3
                    ' empty and rows 4 and 5 filled, those rows get Row 1 and Row 2.
                    iIndexRow = 0
                    iIndexRowPrev = 0
                    iCountRows = WordTableCur.Rows.Count
                    ' Data is read from row 3 on, so rows 1 and 2 are never stored. When the table
                    ' has fewer than 3 rows, the loop body does not run.
                    For iIndexRowCur = 3 To iCountRows '-- первая строка - заголовок
                        ' The first pass over the row's real cells decides whether the row is
                        ' empty. The virtual KVALK column is not part of this check, so a row that
                        ' is blank in the table is skipped even when KVALK is known.
                        bPrExistColumnValue = False
                        iCountColumns = WordTableCur.Columns.Count
                        For iIndexColumnCur = 1 To iCountColumns
                            sValue = DeleteSystemSymbol(WordTableCur.Cell(iIndexRowCur, iIndexColumnCur).Range.Text, False)
                            If (sValue.Trim.Length > 0) Then bPrExistColumnValue = True
                        Next iIndexColumnCur
                        If (bPrExistColumnValue = True) Then
                            ' The second pass stores the real cells plus one virtual column just
                            ' past the last real one, which carries the KVALK value.
                            For iIndexColumnCur = 1 To WordTableCur.Columns.Count + 1
                                sValue = ""
                                If (iIndexColumnCur = WordTableCur.Columns.Count + 1) Then
                                    ' The virtual column gets KVALK only after some RAZRESH cell
                                    ' has been non-blank; otherwise its value stays empty.
                                    If bPrExistInfoRazresh Then
                                        sValue = sKVALKCur
                                    End If
                                Else
                                    sValue = DeleteSystemSymbol(WordTableCur.Cell(iIndexRowCur, iIndexColumnCur).Range.Text, False)
                                End If

                                If iIndexRowPrev <> iIndexRowCur Then
                                    iIndexRow = iIndexRow + 1
                                    iIndexRowPrev = iIndexRowCur
                                End If

                                ' bPrExistInfoRazresh turns True at the first non-blank cell and
                                ' stays True, and entries are only appended once it is True. In
                                ' the first filled row, blank cells before the first filled one
                                ' are therefore dropped: with column 1 blank and column 2 filled,
                                ' entries start at D_RAZR. After that, blank cells are stored with
                                ' an empty Value.
                                If (sValue.Trim.Length > 0) Then bPrExistInfoRazresh = True

                                ' Column names depend on the table width. A 4-column table maps
                                ' cells 1 to 4 and names the virtual column 5 VALK. A 5-column
                                ' table adds KODS at column 4, moves D_END to 5 and puts VALK at
                                ' 6.
                                Select Case WordTableCur.Columns.Count
                                    Case 4
                                        Select Case iIndexColumnCur
                                            Case 1 : sNameFieldCur = "N_RAZR"
                                            Case 2 : sNameFieldCur = "D_RAZR"
                                            Case 3 : sNameFieldCur = "SUM_RAZR"
                                            Case 4 : sNameFieldCur = "D_END"
                                            Case 5 : sNameFieldCur = "VALK"
                                        End Select
                                    Case 5
                                        Select Case iIndexColumnCur
                                            Case 1 : sNameFieldCur = "N_RAZR"
                                            Case 2 : sNameFieldCur = "D_RAZR"
                                            Case 3 : sNameFieldCur = "SUM_RAZR"
                                            Case 4 : sNameFieldCur = "KODS"
                                            Case 5 : sNameFieldCur = "D_END"
                                            Case 6 : sNameFieldCur = "VALK"
                                        End Select
                                End Select

                                ' Table cells always take their type, length and null flag from
                                ' the lookup for the RAZRESH column; no fixed values are used in
                                ' this table.
                                sTypeCur = IMPORT_EXPORT_DATA.GetTypeCurItemFromDBTable(sNameFieldCur, sNameTabCur, iLengthCur, sISNullCur)

                                ' Same failure handling as for variables, but the description
                                ' comes from the mapped column and table.
                                If iLengthCur < 0 Then
                                    Common.MsgError("Ошибка при разборе поля " & IMPORT_EXPORT_DATA.GetDescField(sNameFieldCur, sNameTabCur) & " из файла " & FileName & Chr(13) & Chr(10) & sTypeCur, Me.Text)
                                    IMPORT_EXPORT_DATA.WriteError(sw, "Ошибка при разборе поля " & IMPORT_EXPORT_DATA.GetDescField(sNameFieldCur, sNameTabCur) & " из файла " & FileName, sTypeCur)
                                    IMPORT_EXPORT_DATA.WriteTab(sw)
                                    IMPORT_EXPORT_DATA.WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                                    Exit Function
                                End If

                                If bPrExistInfoRazresh Then
                                    iMaxIndexArray = iMaxIndexArray + 1
                                    ReDim Preserve arLoad_Document(iMaxIndexArray)
                                    ' NameField is built as TABLE__FIELD, the same form used by
                                    ' prefixed variables, and Row tells apart cells that share a
                                    ' column but come from different table rows.
                                    arLoad_Document(iMaxIndexArray).NameField = sNameTabCur & "__" & sNameFieldCur
                                    arLoad_Document(iMaxIndexArray).NameColumn = sNameFieldCur
                                    arLoad_Document(iMaxIndexArray).NameTable = sNameTabCur
                                    arLoad_Document(iMaxIndexArray).Length = iLengthCur
                                    arLoad_Document(iMaxIndexArray).Type = sTypeCur
                                    arLoad_Document(iMaxIndexArray).ISNull = sISNullCur
                                    arLoad_Document(iMaxIndexArray).Value = sValue
                                    arLoad_Document(iMaxIndexArray).Row = iIndexRow
                                    arLoad_Document(iMaxIndexArray).PrExistInfoSchet = False
                                    arLoad_Document(iMaxIndexArray).PrExistInfoInPart = False
                                    arLoad_Document(iMaxIndexArray).PrExistInfoInPartBanks = False
                                    arLoad_Document(iMaxIndexArray).PrExistInfoPS = False
                                    arLoad_Document(iMaxIndexArray).PRExistInfoDogovor = False
                                    arLoad_Document(iMaxIndexArray).PrExistInfoRazresh = False
                                    arLoad_Document(iMaxIndexArray).PRExistInfoTransh = False
                                    arLoad_Document(iMaxIndexArray).PrExistInfoZaim = False
                                    arLoad_Document(iMaxIndexArray).PRExistInfoGraf_Plat = False
                                    arLoad_Document(iMaxIndexArray).PRExistInfoGraf_Vozvr = False
                                    arLoad_Document(iMaxIndexArray).LoadDoc = sTable
                                End If
                            Next iIndexColumnCur
                        End If
                    Next iIndexRowCur

                ElseIf (BmCur.NAME.ToString.Trim.ToUpper = "bmTabCREDIT".ToUpper) Then

                    ' The CREDIT bookmark holds the table whose right-hand columns are stored as
                    ' TRANSH entries.
                    WordDoc.Bookmarks("bmTabCREDIT").Select()

                    WordTableCur = WordApp.Selection.Tables.Item(1)

                    '-- Таблица 2: "Трансши"

                    sNameTabCur = "TRANSH"
                    ' Row numbering restarts for this table, so TRANSH rows are numbered from 1
                    ' regardless of how many RAZRESH rows were stored.
                    iIndexRow = 0
                    iIndexRowPrev = 0
                    iCountRows = WordTableCur.Rows.Count
                    '-- Определение наличия заполнения таблицы и если таковая есть, то заполнение ее.
                    For iIndexRowCur = 5 To iCountRows
                        bPrExistColumnValue = False
                        iCountColumns = WordTableCur.Columns.Count
                        ' Emptiness is judged on columns 11 and beyond only.
                        For iIndexColumnCur = 11 To iCountColumns
                            sValue = DeleteSystemSymbol(WordTableCur.Cell(iIndexRowCur, iIndexColumnCur).Range.Text, False)
                            If (sValue.Trim.Length > 0) Then bPrExistColumnValue = True
                        Next iIndexColumnCur
                        If (bPrExistColumnValue = True) Then
                            ' As in RAZRESH, one virtual column past the last real one carries
                            ' KVALK once bPRExistInfoTransh is True. Example: in a 12-column
                            ' table, columns 11 and 12 become SUM_TR and KODP, and the virtual
                            ' column 13 becomes VALK.
                            For iIndexColumnCur = 11 To WordTableCur.Columns.Count + 1
                                sValue = ""
                                If (iIndexColumnCur = WordTableCur.Columns.Count + 1) Then
                                    If bPRExistInfoTransh Then
                                        sValue = sKVALKCur
                                    End If
                                Else
                                    sValue = DeleteSystemSymbol(WordTableCur.Cell(iIndexRowCur, iIndexColumnCur).Range.Text, False)
                                End If

                                If iIndexRowPrev <> iIndexRowCur Then
                                    iIndexRow = iIndexRow + 1
                                    iIndexRowPrev = iIndexRowCur
                                End If

                                ' Same one-way flag rule as in RAZRESH: storing starts at the
                                ' first non-blank cell, and every later cell, blank or not, is
                                ' stored.
                                If (sValue.Trim.Length > 0) Then bPRExistInfoTransh = True
                                Select Case iIndexColumnCur
                                    Case 11 : sNameFieldCur = "SUM_TR"
                                    Case 12 : sNameFieldCur = "KODP"
                                    Case 13 : sNameFieldCur = "VALK"
                                End Select

                                sTypeCur = IMPORT_EXPORT_DATA.GetTypeCurItemFromDBTable(sNameFieldCur, sNameTabCur, iLengthCur, sISNullCur)

                                If iLengthCur < 0 Then
                                    Common.MsgError("Ошибка при разборе поля " & IMPORT_EXPORT_DATA.GetDescField(sNameFieldCur, sNameTabCur) & " из файла " & FileName & Chr(13) & Chr(10) & sTypeCur, Me.Text)
                                    IMPORT_EXPORT_DATA.WriteError(sw, "Ошибка при разборе поля " & IMPORT_EXPORT_DATA.GetDescField(sNameFieldCur, sNameTabCur) & " из файла " & FileName, sTypeCur)
                                    IMPORT_EXPORT_DATA.WriteTab(sw)
                                    IMPORT_EXPORT_DATA.WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                                    Exit Function
                                End If

                                If bPRExistInfoTransh Then
                                    iMaxIndexArray = iMaxIndexArray + 1
                                    ReDim Preserve arLoad_Document(iMaxIndexArray)
                                    arLoad_Document(iMaxIndexArray).NameField = sNameTabCur & "__" & sNameFieldCur
                                    arLoad_Document(iMaxIndexArray).NameColumn = sNameFieldCur
                                    arLoad_Document(iMaxIndexArray).NameTable = sNameTabCur
                                    arLoad_Document(iMaxIndexArray).Length = iLengthCur
                                    arLoad_Document(iMaxIndexArray).Type = sTypeCur
                                    arLoad_Document(iMaxIndexArray).ISNull = sISNullCur
                                    arLoad_Document(iMaxIndexArray).Value = sValue
                                    arLoad_Document(iMaxIndexArray).Row = iIndexRow
                                    arLoad_Document(iMaxIndexArray).PrExistInfoSchet = False
                                    arLoad_Document(iMaxIndexArray).PrExistInfoInPart = False
                                    arLoad_Document(iMaxIndexArray).PrExistInfoInPartBanks = False
                                    arLoad_Document(iMaxIndexArray).PrExistInfoPS = False
                                    arLoad_Document(iMaxIndexArray).PRExistInfoDogovor = False
                                    arLoad_Document(iMaxIndexArray).PrExistInfoRazresh = False
                                    arLoad_Document(iMaxIndexArray).PRExistInfoTransh = False
                                    arLoad_Document(iMaxIndexArray).PrExistInfoZaim = False
                                    arLoad_Document(iMaxIndexArray).PRExistInfoGraf_Plat = False
                                    arLoad_Document(iMaxIndexArray).PRExistInfoGraf_Vozvr = False
                                    arLoad_Document(iMaxIndexArray).LoadDoc = sTable
                                End If
                            Next iIndexColumnCur
                        End If
                    Next iIndexRowCur
                ElseIf (BmCur.NAME.ToString.Trim.ToUpper = "bmTabF2_R68".ToUpper) Then
                    ' The F2_R68 bookmark fills ZAIM and ZAIM_DOP_INFO entries. There is no
                    ' virtual column here, so KVALK is not used.
                    WordDoc.Bookmarks("bmTabF2_R68").Select()

                    WordTableCur = WordApp.Selection.Tables.Item(1)

                    '-- Таблица 2: "ф.2_р68"

                    iIndexRow = 0
                    iIndexRowPrev = 0
                    iCountRows = WordTableCur.Rows.Count
                    '-- Определение наличия заполнения таблицы и если таковая есть, то заполнение ее.
                    For iIndexRowCur = 4 To iCountRows
                        bPrExistColumnValue = False
                        iCountColumns = WordTableCur.Columns.Count
                        For iIndexColumnCur = 2 To iCountColumns
                            sValue = DeleteSystemSymbol(WordTableCur.Cell(iIndexRowCur, iIndexColumnCur).Range.Text, False)
                            If (sValue.Trim.Length > 0) Then bPrExistColumnValue = True
                        Next iIndexColumnCur
                        If (bPrExistColumnValue = True) Then
                            For iIndexColumnCur = 2 To WordTableCur.Columns.Count
                                sValue = DeleteSystemSymbol(WordTableCur.Cell(iIndexRowCur, iIndexColumnCur).Range.Text, False)

                                If iIndexRowPrev <> iIndexRowCur Then
                                    iIndexRow = iIndexRow + 1
                                    iIndexRowPrev = iIndexRowCur
                                End If

                                If (sValue.Trim.Length > 0) Then bPrExistInfoZaim = True

                                ' The table is reset to ZAIM for each cell, because columns 2 and
                                ' 3 switch it to ZAIM_DOP_INFO.
                                sNameTabCur = "ZAIM"

                                Select Case iIndexColumnCur
                                    ' Columns 2 and 3 get fixed metadata without a lookup, and
                                    ' their fixed lengths are positive, so the check below cannot
                                    ' stop the load for them. Columns 4 to 6 use the lookup
                                    ' against ZAIM.
                                    Case 2
                                        sNameTabCur = "ZAIM_DOP_INFO"
                                        sNameFieldCur = "NAMEP"
                                        iLengthCur = 300
                                        sISNullCur = "1"
                                        sTypeCur = "varchar"
                                    Case 3
                                        sNameTabCur = "ZAIM_DOP_INFO"
                                        sNameFieldCur = "KODS"
                                        iLengthCur = 3
                                        sISNullCur = "1"
                                        sTypeCur = "char"
                                    Case 4
                                        sNameFieldCur = "VALK"
                                        sTypeCur = IMPORT_EXPORT_DATA.GetTypeCurItemFromDBTable(sNameFieldCur, sNameTabCur, iLengthCur, sISNullCur)
                                    Case 5
                                        sNameFieldCur = "SUMP"
                                        sTypeCur = IMPORT_EXPORT_DATA.GetTypeCurItemFromDBTable(sNameFieldCur, sNameTabCur, iLengthCur, sISNullCur)
                                    Case 6
                                        sNameFieldCur = "SUM_PROC"
                                        sTypeCur = IMPORT_EXPORT_DATA.GetTypeCurItemFromDBTable(sNameFieldCur, sNameTabCur, iLengthCur, sISNullCur)
                                End Select

                                If iLengthCur < 0 Then
                                    Common.MsgError("Ошибка при разборе поля " & IMPORT_EXPORT_DATA.GetDescField(sNameFieldCur, sNameTabCur) & " из файла " & FileName & Chr(13) & Chr(10) & sTypeCur, Me.Text)
                                    IMPORT_EXPORT_DATA.WriteError(sw, "Ошибка при разборе поля " & IMPORT_EXPORT_DATA.GetDescField(sNameFieldCur, sNameTabCur) & " из файла " & FileName, sTypeCur)
                                    IMPORT_EXPORT_DATA.WriteTab(sw)
                                    IMPORT_EXPORT_DATA.WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                                    Exit Function
                                End If

                                ' ZAIM and ZAIM_DOP_INFO entries share one row numbering and one
                                ' presence flag, so cells from the same Word row carry the same
                                ' Row value in both tables.
                                If bPrExistInfoZaim Then
                                    iMaxIndexArray = iMaxIndexArray + 1
                                    ReDim Preserve arLoad_Document(iMaxIndexArray)
                                    arLoad_Document(iMaxIndexArray).NameField = sNameTabCur & "__" & sNameFieldCur
                                    arLoad_Document(iMaxIndexArray).NameColumn = sNameFieldCur
                                    arLoad_Document(iMaxIndexArray).NameTable = sNameTabCur
                                    arLoad_Document(iMaxIndexArray).Length = iLengthCur
                                    arLoad_Document(iMaxIndexArray).Type = sTypeCur
                                    arLoad_Document(iMaxIndexArray).ISNull = sISNullCur
                                    arLoad_Document(iMaxIndexArray).Value = sValue
                                    arLoad_Document(iMaxIndexArray).Row = iIndexRow
                                    arLoad_Document(iMaxIndexArray).PrExistInfoSchet = False
                                    arLoad_Document(iMaxIndexArray).PrExistInfoInPart = False
                                    arLoad_Document(iMaxIndexArray).PrExistInfoInPartBanks = False
                                    arLoad_Document(iMaxIndexArray).PrExistInfoPS = False
                                    arLoad_Document(iMaxIndexArray).PRExistInfoDogovor = False
                                    arLoad_Document(iMaxIndexArray).PrExistInfoRazresh = False
                                    arLoad_Document(iMaxIndexArray).PRExistInfoTransh = False
                                    arLoad_Document(iMaxIndexArray).PrExistInfoZaim = False
                                    arLoad_Document(iMaxIndexArray).PRExistInfoGraf_Plat = False
                                    arLoad_Document(iMaxIndexArray).PRExistInfoGraf_Vozvr = False
                                    arLoad_Document(iMaxIndexArray).LoadDoc = sTable
                                End If
                            Next iIndexColumnCur
                        End If
                    Next iIndexRowCur
                ElseIf (BmCur.NAME.ToString.Trim.ToUpper = "bmTabF2_R63".ToUpper) Then
                    ' The F2_R63 bookmark fills GRAF_PLAT entries from all columns but the last
                    ' one. The last column is collected separately below into one PS field.
                    WordDoc.Bookmarks("bmTabF2_R63").Select()

                    WordTableCur = WordApp.Selection.Tables.Item(1)

                    '-- Таблица 2: "ф.2_р63"

                    iIndexRow = 0
                    iIndexRowPrev = 0
                    iCountRows = WordTableCur.Rows.Count
                    '-- Определение наличия заполнения таблицы и если таковая есть, то заполнение ее.
                    For iIndexRowCur = 3 To iCountRows
                        bPrExistColumnValue = False
                        ' The last column is left out of the emptiness check, so a row whose only
                        ' text is in that column produces no GRAF_PLAT entries.
                        iCountColumns = WordTableCur.Columns.Count - 1
                        For iIndexColumnCur = 2 To iCountColumns
                            sValue = DeleteSystemSymbol(WordTableCur.Cell(iIndexRowCur, iIndexColumnCur).Range.Text, False)
                            If (sValue.Trim.Length > 0) Then bPrExistColumnValue = True
                        Next iIndexColumnCur
                        If (bPrExistColumnValue = True) Then
                            For iIndexColumnCur = 2 To WordTableCur.Columns.Count - 1
                                sValue = DeleteSystemSymbol(WordTableCur.Cell(iIndexRowCur, iIndexColumnCur).Range.Text, False)

                                If iIndexRowPrev <> iIndexRowCur Then
                                    iIndexRow = iIndexRow + 1
                                    iIndexRowPrev = iIndexRowCur
                                End If

                                ' The flag follows the same one-way rule as in the other tables:
                                ' cells before the first non-blank one are not stored.
                                If (sValue.Trim.Length > 0) Then bPRExistInfoGraf_Plat = True

                                sNameTabCur = "GRAF_PLAT"

                                Select Case iIndexColumnCur
                                    Case 2
                                        sNameFieldCur = "VALK"
                                    Case 3
                                        sNameFieldCur = "D_PLAT"
                                    Case 4
                                        sNameFieldCur = "SUMK"
                                End Select

                                ' Column 2 maps to VALK, 3 to D_PLAT and 4 to SUMK, and each uses
                                ' the lookup against GRAF_PLAT.
                                sTypeCur = IMPORT_EXPORT_DATA.GetTypeCurItemFromDBTable(sNameFieldCur, sNameTabCur, iLengthCur, sISNullCur)

                                If iLengthCur < 0 Then
                                    Common.MsgError("Ошибка при разборе поля " & IMPORT_EXPORT_DATA.GetDescField(sNameFieldCur, sNameTabCur) & " из файла " & FileName & Chr(13) & Chr(10) & sTypeCur, Me.Text)
                                    IMPORT_EXPORT_DATA.WriteError(sw, "Ошибка при разборе поля " & IMPORT_EXPORT_DATA.GetDescField(sNameFieldCur, sNameTabCur) & " из файла " & FileName, sTypeCur)
                                    IMPORT_EXPORT_DATA.WriteTab(sw)
                                    IMPORT_EXPORT_DATA.WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                                    Exit Function
                                End If

                                If bPRExistInfoGraf_Plat Then
                                    iMaxIndexArray = iMaxIndexArray + 1
                                    ReDim Preserve arLoad_Document(iMaxIndexArray)
                                    arLoad_Document(iMaxIndexArray).NameField = sNameTabCur & "__" & sNameFieldCur
                                    arLoad_Document(iMaxIndexArray).NameColumn = sNameFieldCur
                                    arLoad_Document(iMaxIndexArray).NameTable = sNameTabCur
                                    arLoad_Document(iMaxIndexArray).Length = iLengthCur
                                    arLoad_Document(iMaxIndexArray).Type = sTypeCur
                                    arLoad_Document(iMaxIndexArray).ISNull = sISNullCur
                                    arLoad_Document(iMaxIndexArray).Value = sValue
                                    arLoad_Document(iMaxIndexArray).Row = iIndexRow
                                    arLoad_Document(iMaxIndexArray).PrExistInfoSchet = False
                                    arLoad_Document(iMaxIndexArray).PrExistInfoInPart = False
                                    arLoad_Document(iMaxIndexArray).PrExistInfoInPartBanks = False
                                    arLoad_Document(iMaxIndexArray).PrExistInfoPS = False
                                    arLoad_Document(iMaxIndexArray).PRExistInfoDogovor = False
                                    arLoad_Document(iMaxIndexArray).PrExistInfoRazresh = False
                                    arLoad_Document(iMaxIndexArray).PRExistInfoTransh = False
                                    arLoad_Document(iMaxIndexArray).PrExistInfoZaim = False
                                    arLoad_Document(iMaxIndexArray).PRExistInfoGraf_Plat = False
                                    arLoad_Document(iMaxIndexArray).PRExistInfoGraf_Vozvr = False
                                    arLoad_Document(iMaxIndexArray).LoadDoc = sTable
                                End If
                            Next iIndexColumnCur
                        End If
                    Next iIndexRowCur

                    ' Declared inside this branch, so the same name can be declared again in the
                    ' F2_R64 branch.
                    Dim iIndexColForUslugi As Integer

                    sValueBufCur = ""
                    ' The services column is the last one. Every row from 3 on is read here,
                    ' including rows skipped as empty above, and the non-blank texts are joined
                    ' with single spaces in row order. Example: rows holding "A", blank and "B"
                    ' build " A B", which is stored trimmed as "A B".
                    iIndexColForUslugi = WordTableCur.Columns.Count
                    iCountRows = WordTableCur.Rows.Count
                    For iIndexRowCur = 3 To iCountRows
                        sValue = DeleteSystemSymbol(WordTableCur.Cell(iIndexRowCur, iIndexColForUslugi).Range.Text, False)
                        If (sValue.Trim.Length > 0) Then sValueBufCur = sValueBufCur & " " & sValue
                    Next iIndexRowCur
                    ' No entry is made when the column is blank in every row. Otherwise one
                    ' PS.F2_R63_USL entry is made for the whole table, with no Row assigned.
                    If (sValueBufCur.Trim.Length > 0) Then
                        sNameTabCur = "PS"
                        sNameFieldCur = "F2_R63_USL"
                        sTypeCur = IMPORT_EXPORT_DATA.GetTypeCurItemFromDBTable(sNameFieldCur, sNameTabCur, iLengthCur, sISNullCur)
                        ' Failure here stops the load just as for the other lookups.
                        If iLengthCur < 0 Then
                            Common.MsgError("Ошибка при разборе поля " & IMPORT_EXPORT_DATA.GetDescField(sNameFieldCur, sNameTabCur) & " из файла " & FileName & Chr(13) & Chr(10) & sTypeCur, Me.Text)
                            IMPORT_EXPORT_DATA.WriteError(sw, "Ошибка при разборе поля " & IMPORT_EXPORT_DATA.GetDescField(sNameFieldCur, sNameTabCur) & " из файла " & FileName, sTypeCur)
                            IMPORT_EXPORT_DATA.WriteTab(sw)
                            IMPORT_EXPORT_DATA.WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                            Exit Function
                        End If

                        iMaxIndexArray = iMaxIndexArray + 1
                        ReDim Preserve arLoad_Document(iMaxIndexArray)
                        arLoad_Document(iMaxIndexArray).NameField = sNameTabCur & "__" & sNameFieldCur
                        arLoad_Document(iMaxIndexArray).NameColumn = sNameFieldCur
                        arLoad_Document(iMaxIndexArray).NameTable = sNameTabCur
                        arLoad_Document(iMaxIndexArray).Length = iLengthCur
                        arLoad_Document(iMaxIndexArray).Type = sTypeCur
                        arLoad_Document(iMaxIndexArray).ISNull = sISNullCur
                        arLoad_Document(iMaxIndexArray).Value = sValueBufCur.Trim
                        arLoad_Document(iMaxIndexArray).PrExistInfoSchet = False
                        arLoad_Document(iMaxIndexArray).PrExistInfoInPart = False
                        arLoad_Document(iMaxIndexArray).PrExistInfoInPartBanks = False
                        arLoad_Document(iMaxIndexArray).PrExistInfoPS = False
                        arLoad_Document(iMaxIndexArray).PRExistInfoDogovor = False
                        arLoad_Document(iMaxIndexArray).PrExistInfoRazresh = False
                        arLoad_Document(iMaxIndexArray).PRExistInfoTransh = False
                        arLoad_Document(iMaxIndexArray).PrExistInfoZaim = False
                        arLoad_Document(iMaxIndexArray).PRExistInfoGraf_Plat = False
                        arLoad_Document(iMaxIndexArray).PRExistInfoGraf_Vozvr = False
                        arLoad_Document(iMaxIndexArray).LoadDoc = sTable

                    End If
                ElseIf (BmCur.NAME.ToString.Trim.ToUpper = "bmTabF2_R64".ToUpper) Then
                    ' The F2_R64 bookmark fills GRAF_VOZVR entries from columns 2 to the
                    ' second-last. The last column is aggregated into PS.F2_R64_USL below.
                    WordDoc.Bookmarks("bmTabF2_R64").Select()

                    WordTableCur = WordApp.Selection.Tables.Item(1)

                    '-- Таблица 2: "ф.2_р64"

                    iIndexRow = 0
                    ' Numbering restarts, and data is read from row 4 on.
                    iIndexRowPrev = 0
                    iCountRows = WordTableCur.Rows.Count
                    '-- Определение наличия заполнения таблицы и если таковая есть, то заполнение ее.
                    For iIndexRowCur = 4 To iCountRows
                        ' Reset for each row, so every row can produce its own VALK entry.
                        bPrExistValkVozvr = False
                        bPrExistColumnValue = False
                        iCountColumns = WordTableCur.Columns.Count - 1
                        ' As in F2_R63, the last column is excluded from the emptiness check.
                        For iIndexColumnCur = 2 To iCountColumns
                            sValue = DeleteSystemSymbol(WordTableCur.Cell(iIndexRowCur, iIndexColumnCur).Range.Text, False)
                            If (sValue.Trim.Length > 0) Then bPrExistColumnValue = True
                        Next iIndexColumnCur
                        If (bPrExistColumnValue = True) Then
                            For iIndexColumnCur = 2 To WordTableCur.Columns.Count - 1
                                sValue = DeleteSystemSymbol(WordTableCur.Cell(iIndexRowCur, iIndexColumnCur).Range.Text, False)

                                If iIndexRowPrev <> iIndexRowCur Then
                                    iIndexRow = iIndexRow + 1
                                    iIndexRowPrev = iIndexRowCur
                                End If

                                ' This flag is raised before the column mapping, so a blank VALK
                                ' cell that is later dropped can still leave the flag unchanged,
                                ' while any filled cell raises it.
                                If (sValue.Trim.Length > 0) Then bPRExistInfoGraf_Vozvr = True

                                sNameTabCur = "GRAF_VOZVR"

                                ' An empty name marks the cell as not stored; only the two VALK
                                ' columns can end up with an empty name.
                                sNameFieldCur = ""
                                Select Case iIndexColumnCur
                                    Case 2
                                        ' VALK comes from column 2 when it is non-blank, and
                                        ' otherwise from column 5. When both are filled, column 5
                                        ' is dropped, and when both are blank, the row gets no
                                        ' VALK entry. The other columns map to D_VOZV, SUM_VOZV,
                                        ' D_PROC and SUM_PROC.
                                        If sValue.Trim.Length > 0 And bPrExistValkVozvr = False Then
                                            bPrExistValkVozvr = True
                                            sNameFieldCur = "VALK"
                                        End If
                                    Case 3
                                        sNameFieldCur = "D_VOZV"
                                    Case 4
                                        sNameFieldCur = "SUM_VOZV"
                                    Case 5
                                        If sValue.Trim.Length > 0 And bPrExistValkVozvr = False Then
                                            bPrExistValkVozvr = True
                                            sNameFieldCur = "VALK"
                                        End If
                                    Case 6
                                        sNameFieldCur = "D_PROC"
                                    Case 7
                                        sNameFieldCur = "SUM_PROC"
                                End Select
                                '--проверка на то есть ли информация для загрузки данного поля - если нет, то не заполняем массив, в противном случа - заполняем
                                If sNameFieldCur.Trim.Length > 0 Then
                                    sTypeCur = IMPORT_EXPORT_DATA.GetTypeCurItemFromDBTable(sNameFieldCur, sNameTabCur, iLengthCur, sISNullCur)

                                    If iLengthCur < 0 Then
                                        Common.MsgError("Ошибка при разборе поля " & IMPORT_EXPORT_DATA.GetDescField(sNameFieldCur, sNameTabCur) & " из файла " & FileName & Chr(13) & Chr(10) & sTypeCur, Me.Text)
                                        IMPORT_EXPORT_DATA.WriteError(sw, "Ошибка при разборе поля " & IMPORT_EXPORT_DATA.GetDescField(sNameFieldCur, sNameTabCur) & " из файла " & FileName, sTypeCur)
                                        IMPORT_EXPORT_DATA.WriteTab(sw)
                                        IMPORT_EXPORT_DATA.WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                                        Exit Function
                                    End If

                                    ' Cells examined before the first non-blank GRAF_VOZVR cell
                                    ' are not stored, because the flag is only checked after the
                                    ' cell's own value has been seen.
                                    If bPRExistInfoGraf_Vozvr Then
                                        iMaxIndexArray = iMaxIndexArray + 1
                                        ReDim Preserve arLoad_Document(iMaxIndexArray)
                                        arLoad_Document(iMaxIndexArray).NameField = sNameTabCur & "__" & sNameFieldCur
                                        arLoad_Document(iMaxIndexArray).NameColumn = sNameFieldCur
                                        arLoad_Document(iMaxIndexArray).NameTable = sNameTabCur
                                        arLoad_Document(iMaxIndexArray).Length = iLengthCur
                                        arLoad_Document(iMaxIndexArray).Type = sTypeCur
                                        arLoad_Document(iMaxIndexArray).ISNull = sISNullCur
                                        arLoad_Document(iMaxIndexArray).Value = sValue
                                        arLoad_Document(iMaxIndexArray).Row = iIndexRow
                                        arLoad_Document(iMaxIndexArray).PrExistInfoSchet = False
                                        arLoad_Document(iMaxIndexArray).PrExistInfoInPart = False
                                        arLoad_Document(iMaxIndexArray).PrExistInfoInPartBanks = False
                                        arLoad_Document(iMaxIndexArray).PrExistInfoPS = False
                                        arLoad_Document(iMaxIndexArray).PRExistInfoDogovor = False
                                        arLoad_Document(iMaxIndexArray).PrExistInfoRazresh = False
                                        arLoad_Document(iMaxIndexArray).PRExistInfoTransh = False
                                        arLoad_Document(iMaxIndexArray).PrExistInfoZaim = False
                                        arLoad_Document(iMaxIndexArray).PRExistInfoGraf_Plat = False
                                        arLoad_Document(iMaxIndexArray).PRExistInfoGraf_Vozvr = False
                                        arLoad_Document(iMaxIndexArray).LoadDoc = sTable
                                    End If
                                End If
                            Next iIndexColumnCur
                        End If
                    Next iIndexRowCur

                    ' Same services aggregation as for F2_R63, here starting at row 4 and stored
                    ' in PS.F2_R64_USL.
                    Dim iIndexColForUslugi As Integer

                    sValueBufCur = ""
                    iIndexColForUslugi = WordTableCur.Columns.Count
                    iCountRows = WordTableCur.Rows.Count
                    For iIndexRowCur = 4 To iCountRows
                        sValue = DeleteSystemSymbol(WordTableCur.Cell(iIndexRowCur, iIndexColForUslugi).Range.Text, False)
                        If (sValue.Trim.Length > 0) Then sValueBufCur = sValueBufCur & " " & sValue
                    Next iIndexRowCur
                    ' No entry is made when the last column is blank in every data row; otherwise
                    ' one entry is made for the table, with no Row assigned.
                    If (sValueBufCur.Trim.Length > 0) Then
                        sNameTabCur = "PS"
                        sNameFieldCur = "F2_R64_USL"
                        sTypeCur = IMPORT_EXPORT_DATA.GetTypeCurItemFromDBTable(sNameFieldCur, sNameTabCur, iLengthCur, sISNullCur)
                        If iLengthCur < 0 Then
                            Common.MsgError("Ошибка при разборе поля " & IMPORT_EXPORT_DATA.GetDescField(sNameFieldCur, sNameTabCur) & " из файла " & FileName & Chr(13) & Chr(10) & sTypeCur, Me.Text)
                            IMPORT_EXPORT_DATA.WriteError(sw, "Ошибка при разборе поля " & IMPORT_EXPORT_DATA.GetDescField(sNameFieldCur, sNameTabCur) & " из файла " & FileName, sTypeCur)
                            IMPORT_EXPORT_DATA.WriteTab(sw)
                            IMPORT_EXPORT_DATA.WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                            Exit Function
                        End If

                        iMaxIndexArray = iMaxIndexArray + 1
                        ReDim Preserve arLoad_Document(iMaxIndexArray)
                        arLoad_Document(iMaxIndexArray).NameField = sNameTabCur & "__" & sNameFieldCur
                        arLoad_Document(iMaxIndexArray).NameColumn = sNameFieldCur
                        arLoad_Document(iMaxIndexArray).NameTable = sNameTabCur
                        arLoad_Document(iMaxIndexArray).Length = iLengthCur
                        arLoad_Document(iMaxIndexArray).Type = sTypeCur
                        arLoad_Document(iMaxIndexArray).ISNull = sISNullCur
                        arLoad_Document(iMaxIndexArray).Value = sValueBufCur.Trim
                        arLoad_Document(iMaxIndexArray).PrExistInfoSchet = False
                        arLoad_Document(iMaxIndexArray).PrExistInfoInPart = False
                        arLoad_Document(iMaxIndexArray).PrExistInfoInPartBanks = False
                        arLoad_Document(iMaxIndexArray).PrExistInfoPS = False
                        arLoad_Document(iMaxIndexArray).PRExistInfoDogovor = False
                        arLoad_Document(iMaxIndexArray).PrExistInfoRazresh = False
                        arLoad_Document(iMaxIndexArray).PRExistInfoTransh = False
                        arLoad_Document(iMaxIndexArray).PrExistInfoZaim = False
                        arLoad_Document(iMaxIndexArray).PRExistInfoGraf_Plat = False
                        arLoad_Document(iMaxIndexArray).PRExistInfoGraf_Vozvr = False
                        arLoad_Document(iMaxIndexArray).LoadDoc = sTable

                    End If
                End If
            End If
        Next

        ' Copies the final flags into every entry, including the DOG_ID and DOG_NPP entries and
        ' the aggregated services entries. Each entry therefore reports the state of the whole
        ' document, and a flag raised by a later table also appears on entries made before it.
        For iIndexArray As Integer = 0 To iMaxIndexArray
            arLoad_Document(iIndexArray).PrExistInfoSchet = bPrExistInfoSchet
            arLoad_Document(iIndexArray).PrExistInfoInPart = bPrExistInfoInPart
            arLoad_Document(iIndexArray).PrExistInfoInPartBanks = bPrExistInfoInPartBanks
            arLoad_Document(iIndexArray).PrExistInfoPS = bPrExistInfoPS
            arLoad_Document(iIndexArray).PRExistInfoDogovor = bPRExistInfoDogovor
            arLoad_Document(iIndexArray).PrExistInfoRazresh = bPrExistInfoRazresh
            arLoad_Document(iIndexArray).PRExistInfoTransh = bPRExistInfoTransh
            arLoad_Document(iIndexArray).PrExistInfoZaim = bPrExistInfoZaim
            arLoad_Document(iIndexArray).PRExistInfoGraf_Plat = bPRExistInfoGraf_Plat
            arLoad_Document(iIndexArray).PRExistInfoGraf_Vozvr = bPRExistInfoGraf_Vozvr
        Next

        ' Reached only when every lookup succeeded; the array then holds exactly iMaxIndexArray +
        ' 1 entries.
        FillArrayFieldsPS = True
    End Function

End Class
