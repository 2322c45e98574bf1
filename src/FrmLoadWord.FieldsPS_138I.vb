' Reads a Word document through late-bound automation and turns it into a flat array of field
' descriptors that records, for each value, its target table and column, type, length, nullability
' and row number. The first pass walks the document variables and splits names of the form
' TABLE__COLUMN. It then appends three fixed PS entries. The second pass walks bookmarks that
' point into four known tables and reads their filled rows cell by cell. Per-table presence flags
' are gathered along the way and stamped onto every entry at the end. A failed column-type lookup
' shows a message, writes to the log and aborts with False.
Imports BCCAS.Data
Imports ClosedXML.Excel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports BCCAS.Data.DataImportExport
Imports ClassMultiLanguage
Imports ClosedXML
Imports System.Data.SqlTypes

Partial Public Class FrmLoadWord
    Inherits Form

    ''' <summary>
    ''' Returns True only after both passes finish; on a lookup failure it returns False and leaves
    ''' the entries appended so far in arLoad_Document. sTable is the table used for variable names
    ''' without a "__" prefix, and it is stored as LoadDoc on every entry.
    ''' </summary>
    Private Function FillArrayFieldsPS_138I(ByVal WordApp As Object, ByVal WordDoc As Object, ByVal FileName As String, ByRef arLoad_Document() As IMPORT_EXPORT_DATA.strLoad_Document, ByVal sTable As String) As Boolean
        Dim sTypeColumn As String = ""
        Dim sTableForColumn As String = ""
        Dim sColumn As String = ""
        Dim nLength As Integer = 0
        Dim sISNull As String = ""
        ' Index of the last filled entry; -1 means nothing has been appended yet, so the first
        ' append lands at index 0.
        Dim nCurIndexArray As Integer = -1
        ' Holds the text of the DOGOVOR__KVALK variable from the first pass, so the F2_R95 table
        ' pass can add it as an extra value per row.
        Dim sNumberKvalk As String = ""

        ' Each flag records whether the document held data for one table, and the final loop
        ' copies all of them onto every entry. bPS, bGrafPlat and bRazresh are not assigned
        ' anywhere in this method, so entries always carry False for them.
        Dim bSchet As Boolean = False
        Dim bPS As Boolean = False
        Dim bInPart As Boolean = False
        Dim bInPartBanks As Boolean = False
        Dim bDogovor As Boolean = False
        Dim bZaim As Boolean = False
        Dim bGrafPlat As Boolean = False
        Dim bGrafVozvr As Boolean = False
        Dim bTransh As Boolean = False
        Dim bRazresh As Boolean = False

        ' Failure is the default, so every Exit Function below reports False without further
        ' assignment.
        FillArrayFieldsPS_138I = False
        ' ReDim (0) leaves a single empty slot. Because the counter starts at -1, the first append
        ' reuses that slot, and the array length then equals the number of entries.
        ReDim arLoad_Document(0)
        nCurIndexArray = -1

        'Первая часть реквизитов - скалярные значения
        For Each varWord As Object In WordDoc.Variables
            ' IndexOf gives -1 when there is no "__" and 0 when the name starts with it; both
            ' cases use sTable as the table and the whole trimmed name as the column. For example,
            ' "NAMEP" becomes sTable/NAMEP.
            If varWord.name.ToString.Trim.IndexOf("__") <= 0 Then
                sTableForColumn = sTable
                sColumn = varWord.Name.ToString.Trim
            Else
                ' The table is the text before the first "__". For "DOGOVOR__KVALK", IndexOf
                ' returns 7, which gives "DOGOVOR".
                sTableForColumn = varWord.Name.ToString.Trim.Substring(0, varWord.Name.ToString.Trim.IndexOf("__"))

                ' The column is everything after the first "__", with length equal to total length
                ' minus (index + 2). For "IN_PART__NAMEP", 14 characters with the index at 7,
                ' Substring(9, 5) gives "NAMEP".
                sColumn = varWord.Name.ToString.Trim.Substring(varWord.Name.ToString.Trim.IndexOf("__") + 2, varWord.Name.ToString.Trim.Length - (varWord.Name.ToString.Trim.IndexOf("__") + 2))
            End If

            ' The KVALK value is captured before the SYSTEM filter and matched case-sensitively
            ' against the parsed table and column.
            If sTableForColumn = "DOGOVOR" And sColumn = "KVALK" Then
                sNumberKvalk = varWord.value.ToString
            End If

            ' Variables with the SYSTEM prefix get no entry and set no flag.
            If sTableForColumn <> "SYSTEM" Then
                ' In this pass a flag turns on as soon as a variable with that prefix exists, even
                ' if its value is empty. The table passes below turn flags on only for non-blank
                ' cells.
                If sTableForColumn = "SCHET" Then
                    bSchet = True
                ElseIf sTableForColumn = "IN_PART" Then
                    bInPart = True
                ElseIf sTableForColumn = "IN_PART_BANKS" Then
                    bInPartBanks = True
                ElseIf sTableForColumn = "DOGOVOR" Then
                    bDogovor = True
                End If

                ' The named columns get fixed type, length and nullability, and are moved to a
                ' fixed table whatever prefix the variable had. For example, "XXX__TELEX" is
                ' stored against RESIDENTS. Every other column asks GetTypeCurItemFromDBTable.
                Select Case sColumn
                    ' TELEX is the only fixed column marked non-nullable ("0"); the PS columns
                    ' below are all nullable ("1").
                    Case "TELEX"
                        sTypeColumn = "varchar"
                        nLength = 40
                        sISNull = "0"
                        sColumn = "TELEX"
                        sTableForColumn = "RESIDENTS"
                    Case "DOL_UPOLNOMR1"
                        sTypeColumn = "varchar"
                        nLength = 100
                        sISNull = "1"
                        sColumn = "DOL_UPOLNOMR1"
                        sTableForColumn = "PS"
                    Case "DOL_UPOLNOMR2"
                        sTypeColumn = "varchar"
                        nLength = 100
                        sISNull = "1"
                        sColumn = "DOL_UPOLNOMR2"
                        sTableForColumn = "PS"
                    Case "FIO_UPOLNOMR1"
                        sTypeColumn = "varchar"
                        nLength = 100
                        sISNull = "1"
                        sColumn = "FIO_UPOLNOMR1"
                        sTableForColumn = "PS"
                    Case "FIO_UPOLNOMR2"
                        sTypeColumn = "varchar"
                        nLength = 100
                        sISNull = "1"
                        sColumn = "FIO_UPOLNOMR2"
                        sTableForColumn = "PS"
                    ' D_DOPSOGL is the only fixed column with a date type; its length of 10 is
                    ' stored as given.
                    Case "D_DOPSOGL"
                        sTypeColumn = "smalldatetime"
                        nLength = 10
                        sISNull = "1"
                        sColumn = "D_DOPSOGL"
                        sTableForColumn = "PS"
                    Case "N_DOPSOGL"
                        sTypeColumn = "varchar"
                        nLength = 100
                        sISNull = "1"
                        sColumn = "N_DOPSOGL"
                        sTableForColumn = "PS"
                    ' A variable whose column is exactly "PS" gets no lookup and no assignment, so
                    ' its entry reuses sTypeColumn, nLength and sISNull from the previous
                    ' variable, or the initial "", 0 and "" when it comes first.
                    Case "PS"
                    Case Else
                        ' The lookup returns the type as a string and fills nLength and sISNull by
                        ' reference. A negative nLength signals failure, and in that case the
                        ' returned string is added to the error message text.
                        sTypeColumn = GetTypeCurItemFromDBTable(sColumn, sTableForColumn, nLength, sISNull)
                End Select

                ' On failure the error is shown to the user and also logged through WriteError,
                ' WriteTab and WriteString, and the method returns False. The same block repeats
                ' for each table pass below.
                If nLength < 0 Then
                    ' GetDescField is given the raw variable name together with sTable, not the
                    ' parsed column and table.
                    Common.MsgError("Ошибка при разборе поля " & GetDescField(varWord.Name, sTable) & " из файла " & FileName & vbNewLine & sTypeColumn, Me.Text)
                    WriteError(sw, "Ошибка при разборе поля " & GetDescField(varWord.Name, sTable) & " из файла " & FileName, sTypeColumn)
                    WriteTab(sw)
                    WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                    Exit Function
                End If

                ' ReDim Preserve allocates a new array one slot longer and copies the existing
                ' entries, so each append costs time proportional to the current count.
                nCurIndexArray += 1
                ReDim Preserve arLoad_Document(nCurIndexArray)

                ' NameField keeps the original variable name with its prefix, while NameColumn and
                ' NameTable hold the parsed pair, or the remapped pair for the fixed columns
                ' above.
                arLoad_Document(nCurIndexArray).NameField = varWord.name.ToString
                arLoad_Document(nCurIndexArray).NameColumn = sColumn
                arLoad_Document(nCurIndexArray).NameTable = sTableForColumn

                arLoad_Document(nCurIndexArray).Length = nLength
                arLoad_Document(nCurIndexArray).Type = sTypeColumn
                arLoad_Document(nCurIndexArray).ISNull = sISNull

                ' The value is the variable text as Word returns it, not trimmed.
                arLoad_Document(nCurIndexArray).Value = varWord.value.ToString
                ' The presence flags start as False here and are overwritten for all entries by
                ' the final loop, so these assignments only matter if the method exits early.
                arLoad_Document(nCurIndexArray).PRExistInfoSchet = False
                arLoad_Document(nCurIndexArray).PRExistInfoInPart = False
                arLoad_Document(nCurIndexArray).PRExistInfoInPartBanks = False
                arLoad_Document(nCurIndexArray).PRExistInfoPS = False
                arLoad_Document(nCurIndexArray).PRExistInfoDogovor = False
                arLoad_Document(nCurIndexArray).PRExistInfoRazresh = False
                arLoad_Document(nCurIndexArray).PRExistInfoTransh = False
                arLoad_Document(nCurIndexArray).PRExistInfoZaim = False
                arLoad_Document(nCurIndexArray).PRExistInfoGraf_Plat = False
                arLoad_Document(nCurIndexArray).PRExistInfoGraf_Vozvr = False
                arLoad_Document(nCurIndexArray).LoadDoc = sTable

            End If
        Next varWord

        ' The three fixed PS entries are appended after the variables on every successful first
        ' pass, even when the document has no variables. They get no Row assignment.
        nCurIndexArray += 1
        ReDim Preserve arLoad_Document(nCurIndexArray)
        ' DOG_ID and DOG_NPP are non-nullable int entries with length 20 and value "0", in table
        ' PS.
        arLoad_Document(nCurIndexArray).NameField = "DOG_ID"
        arLoad_Document(nCurIndexArray).NameColumn = "DOG_ID"
        arLoad_Document(nCurIndexArray).NameTable = "PS"
        arLoad_Document(nCurIndexArray).Length = 20
        arLoad_Document(nCurIndexArray).Type = "int"
        arLoad_Document(nCurIndexArray).ISNull = 0
        arLoad_Document(nCurIndexArray).Value = "0"
        arLoad_Document(nCurIndexArray).PRExistInfoSchet = False
        arLoad_Document(nCurIndexArray).PRExistInfoInPart = False
        arLoad_Document(nCurIndexArray).PRExistInfoInPartBanks = False
        arLoad_Document(nCurIndexArray).PRExistInfoPS = False
        arLoad_Document(nCurIndexArray).PRExistInfoDogovor = False
        arLoad_Document(nCurIndexArray).PRExistInfoRazresh = False
        arLoad_Document(nCurIndexArray).PRExistInfoTransh = False
        arLoad_Document(nCurIndexArray).PRExistInfoZaim = False
        arLoad_Document(nCurIndexArray).PRExistInfoGraf_Plat = False
        arLoad_Document(nCurIndexArray).PRExistInfoGraf_Vozvr = False
        arLoad_Document(nCurIndexArray).LoadDoc = sTable

        nCurIndexArray += 1
        ReDim Preserve arLoad_Document(nCurIndexArray)
        arLoad_Document(nCurIndexArray).NameField = "DOG_NPP"
        arLoad_Document(nCurIndexArray).NameColumn = "DOG_NPP"
        arLoad_Document(nCurIndexArray).NameTable = "PS"
        arLoad_Document(nCurIndexArray).Length = 20
        arLoad_Document(nCurIndexArray).Type = "int"
        arLoad_Document(nCurIndexArray).ISNull = 0
        arLoad_Document(nCurIndexArray).Value = "0"
        arLoad_Document(nCurIndexArray).PRExistInfoSchet = False
        arLoad_Document(nCurIndexArray).PRExistInfoInPart = False
        arLoad_Document(nCurIndexArray).PRExistInfoInPartBanks = False
        arLoad_Document(nCurIndexArray).PRExistInfoPS = False
        arLoad_Document(nCurIndexArray).PRExistInfoDogovor = False
        arLoad_Document(nCurIndexArray).PRExistInfoRazresh = False
        arLoad_Document(nCurIndexArray).PRExistInfoTransh = False
        arLoad_Document(nCurIndexArray).PRExistInfoZaim = False
        arLoad_Document(nCurIndexArray).PRExistInfoGraf_Plat = False
        arLoad_Document(nCurIndexArray).PRExistInfoGraf_Vozvr = False
        arLoad_Document(nCurIndexArray).LoadDoc = sTable

        nCurIndexArray += 1
        ReDim Preserve arLoad_Document(nCurIndexArray)
        ' PS__PRIZ_138 is always added as char(1) with value "1", so every document loaded by this
        ' method carries that value in PS.PRIZ_138.
        arLoad_Document(nCurIndexArray).NameField = "PS__PRIZ_138"
        arLoad_Document(nCurIndexArray).NameColumn = "PRIZ_138"
        arLoad_Document(nCurIndexArray).NameTable = "PS"
        arLoad_Document(nCurIndexArray).Length = 1
        arLoad_Document(nCurIndexArray).Type = "char"
        arLoad_Document(nCurIndexArray).ISNull = 0
        arLoad_Document(nCurIndexArray).Value = "1"
        arLoad_Document(nCurIndexArray).PRExistInfoSchet = False
        arLoad_Document(nCurIndexArray).PRExistInfoInPart = False
        arLoad_Document(nCurIndexArray).PRExistInfoInPartBanks = False
        arLoad_Document(nCurIndexArray).PRExistInfoPS = False
        arLoad_Document(nCurIndexArray).PRExistInfoDogovor = False
        arLoad_Document(nCurIndexArray).PRExistInfoRazresh = False
        arLoad_Document(nCurIndexArray).PRExistInfoTransh = False
        arLoad_Document(nCurIndexArray).PRExistInfoZaim = False
        arLoad_Document(nCurIndexArray).PRExistInfoGraf_Plat = False
        arLoad_Document(nCurIndexArray).PRExistInfoGraf_Vozvr = False
        arLoad_Document(nCurIndexArray).LoadDoc = sTable

        Dim sValue As String = ""
        Dim iCurRow As Integer = 0
        Dim iLastRow As Integer = 0
        Dim tb As Boolean = False

        ' Holds the upper-cased bookmark name compared against the four known table bookmarks.
        Dim tbname As String

        ' Only bookmarks whose name contains "bmTab" (case-sensitive) are examined. Any such
        ' bookmark that matches none of the four names below is ignored.
        For Each varWord As Object In WordDoc.Bookmarks
            If varWord.name.ToString.Trim.IndexOf("bmTab") >= 0 Then
                'Таблицы на форме
                tbname = varWord.NAME.ToString.Trim.ToUpper

                ' Both sides are upper-cased, so the match ignores case once the case-sensitive
                ' "bmTab" check has passed.
                If tbname = "bmTabIN_PART".ToUpper Then
                    'Партнеры
                    WordDoc.Bookmarks("bmTabIN_PART").Select()
                    ' Selecting the bookmark moves Word's selection, and Tables().Item(1) takes
                    ' the first table in that selection. The bookmark must therefore lie inside
                    ' the target table, and WordApp must be the application that holds WordDoc.
                    Dim objTable1 As Object = WordApp.Selection.Tables().Item(1)
                    sTableForColumn = "IN_PART"

                    ' The counters are reset for each table, so Row numbers restart at 1 in every
                    ' table.
                    iCurRow = 0
                    iLastRow = 0
                    ' Reading starts at row 4, so rows 1 to 3 are never read. If the table has
                    ' fewer than 4 rows, the loop does not run.
                    For iRow As Integer = 4 To objTable1.Rows.Count
                        tb = False

                        ' The pre-scan stops at the first non-blank cell. A row blank in every
                        ' column is skipped completely: it gets no Row number and no PARTNER_ID
                        ' entry.
                        For iCol As Integer = 1 To objTable1.Columns.Count
                            'Удаляем системный конец строки
                            sValue = DeleteSystemSymbol(objTable1.Cell(iRow, iCol).Range.Text, False)

                            If sValue.Trim.Length > 0 Then
                                tb = True
                                Exit For
                            End If
                        Next iCol

                        If tb Then
                            'Заполняем строку таблицы
                            For iCol As Integer = 1 To objTable1.Columns.Count
                                sValue = ""

                                'Удаляем системный конец строки
                                sValue = DeleteSystemSymbol(objTable1.Cell(iRow, iCol).Range.Text, False)

                                ' Row counts filled rows only, and it advances on the first column
                                ' of each new row. Example: rows 4, 5 and 7 filled with 6 blank
                                ' give Row 1, 2 and 3. If row 4 is blank and row 5 is the first
                                ' filled row, row 5 gets Row 1.
                                If iLastRow <> iRow Then
                                    iCurRow = iCurRow + 1
                                    iLastRow = iRow
                                End If

                                ' bInPart may already be True from an IN_PART-prefixed variable.
                                ' Once it is True, every mapped cell is appended, blank cells
                                ' included.
                                If sValue.Trim.Length > 0 Then
                                    bInPart = True
                                End If

                                sColumn = ""

                                ' Only columns 1 and 3 map to database columns; other columns are
                                ' read but produce no entry.
                                Select Case iCol
                                    Case 1
                                        sColumn = "NAMEP"
                                    Case 3
                                        sColumn = "KODS"
                                End Select

                                ' Unmapped columns leave sColumn empty, which skips both the
                                ' lookup and the append.
                                If sColumn.Trim.Length > 0 Then
                                    sTypeColumn = GetTypeCurItemFromDBTable(sColumn, sTableForColumn, nLength, sISNull)
                                    If nLength < 0 Then
                                        Common.MsgError("Ошибка при разборе поля " & GetDescField(sColumn, sTableForColumn) & " из файла " & FileName & vbNewLine & sTypeColumn, Me.Text)
                                        WriteError(sw, "Ошибка при разборе поля " & GetDescField(sColumn, sTableForColumn) & " из файла " & FileName, sTypeColumn)
                                        WriteTab(sw)
                                        WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                                        Exit Function
                                    End If

                                    ' For example, in the first filled row with column 1 blank and
                                    ' column 3 "643", and bInPart still False, column 1 is not
                                    ' appended while column 3 sets the flag and is appended.
                                    If bInPart Then
                                        nCurIndexArray += 1
                                        ReDim Preserve arLoad_Document(nCurIndexArray)

                                        ' NameField is built as TABLE__COLUMN, the same form used
                                        ' by the document variables.
                                        arLoad_Document(nCurIndexArray).NameField = sTableForColumn & "__" & sColumn
                                        arLoad_Document(nCurIndexArray).NameColumn = sColumn
                                        arLoad_Document(nCurIndexArray).NameTable = sTableForColumn

                                        arLoad_Document(nCurIndexArray).Length = nLength
                                        arLoad_Document(nCurIndexArray).Type = sTypeColumn
                                        arLoad_Document(nCurIndexArray).ISNull = sISNull

                                        arLoad_Document(nCurIndexArray).Value = sValue
                                        ' Row links each cell entry to its filled-row number, so
                                        ' entries from the same table row can be grouped.
                                        arLoad_Document(nCurIndexArray).Row = iCurRow
                                        arLoad_Document(nCurIndexArray).PRExistInfoSchet = False
                                        arLoad_Document(nCurIndexArray).PRExistInfoInPart = False
                                        arLoad_Document(nCurIndexArray).PRExistInfoInPartBanks = False
                                        arLoad_Document(nCurIndexArray).PRExistInfoPS = False
                                        arLoad_Document(nCurIndexArray).PRExistInfoDogovor = False
                                        arLoad_Document(nCurIndexArray).PRExistInfoRazresh = False
                                        arLoad_Document(nCurIndexArray).PRExistInfoTransh = False
                                        arLoad_Document(nCurIndexArray).PRExistInfoZaim = False
                                        arLoad_Document(nCurIndexArray).PRExistInfoGraf_Plat = False
                                        arLoad_Document(nCurIndexArray).PRExistInfoGraf_Vozvr = False
                                        arLoad_Document(nCurIndexArray).LoadDoc = sTable
                                    End If
                                End If
                            Next iCol

                            ' After each filled row, a PARTNER_ID entry with value "0" and the
                            ' same Row is appended whether or not bInPart is set.
                            nCurIndexArray += 1
                            ReDim Preserve arLoad_Document(nCurIndexArray)

                            arLoad_Document(nCurIndexArray).NameField = "PARTNER_ID"
                            arLoad_Document(nCurIndexArray).NameColumn = "PARTNER_ID"
                            arLoad_Document(nCurIndexArray).NameTable = "IN_PART"

                            arLoad_Document(nCurIndexArray).Length = 20
                            arLoad_Document(nCurIndexArray).Type = "int"
                            arLoad_Document(nCurIndexArray).ISNull = 0

                            arLoad_Document(nCurIndexArray).Value = "0"
                            arLoad_Document(nCurIndexArray).Row = iCurRow
                            arLoad_Document(nCurIndexArray).PRExistInfoSchet = False
                            arLoad_Document(nCurIndexArray).PRExistInfoInPart = False
                            arLoad_Document(nCurIndexArray).PRExistInfoInPartBanks = False
                            arLoad_Document(nCurIndexArray).PRExistInfoPS = False
                            arLoad_Document(nCurIndexArray).PRExistInfoDogovor = False
                            arLoad_Document(nCurIndexArray).PRExistInfoRazresh = False
                            arLoad_Document(nCurIndexArray).PRExistInfoTransh = False
                            arLoad_Document(nCurIndexArray).PRExistInfoZaim = False
                            arLoad_Document(nCurIndexArray).PRExistInfoGraf_Plat = False
                            arLoad_Document(nCurIndexArray).PRExistInfoGraf_Vozvr = False
                            arLoad_Document(nCurIndexArray).LoadDoc = sTable
                        End If
                    Next iRow

                ElseIf tbname = "bmTabTransh".ToUpper Then
                    'TRANSH
                    WordDoc.Bookmarks("bmTabTransh").Select()
                    ' The transfer table is read from row 4 and column 2; column 1 is never read.
                    Dim objTable1_0 As Object = WordApp.Selection.Tables().Item(1)
                    sTableForColumn = "TRANSH"

                    iCurRow = 0
                    iLastRow = 0
                    For iRow As Integer = 4 To objTable1_0.Rows.Count
                        tb = False

                        ' Unlike the IN_PART scan, this pre-scan does not stop at the first filled
                        ' cell, but the outcome is the same: tb is True if any cell from column 2
                        ' on is non-blank.
                        For iCol As Integer = 2 To objTable1_0.Columns.Count
                            'Удаляем системный конец строки
                            sValue = DeleteSystemSymbol(objTable1_0.Cell(iRow, iCol).Range.Text, False)
                            If sValue.Trim.Length > 0 Then
                                tb = True
                            End If
                        Next iCol

                        If tb Then
                            For iCol As Integer = 2 To objTable1_0.Columns.Count
                                sValue = ""

                                'Удаляем системный конец строки
                                sValue = DeleteSystemSymbol(objTable1_0.Cell(iRow, iCol).Range.Text, False)

                                If iLastRow <> iRow Then
                                    iCurRow = iCurRow + 1
                                    iLastRow = iRow
                                End If

                                If sValue.Trim.Length > 0 Then
                                    bTransh = True
                                End If

                                ' Columns 2 to 5 map to VALK, SUM_TR, KODP and D_OZHID. sColumn is
                                ' not reset for each cell, so any column after 5 is recorded under
                                ' the name left from the previous cell.
                                Select Case iCol
                                    Case 2
                                        sColumn = "VALK"
                                    Case 3
                                        sColumn = "SUM_TR"
                                    Case 4
                                        sColumn = "KODP"
                                    Case 5
                                        sColumn = "D_OZHID"
                                End Select

                                ' Every cell from column 2 on is looked up here, with no check for
                                ' an empty sColumn.
                                sTypeColumn = GetTypeCurItemFromDBTable(sColumn, sTableForColumn, nLength, sISNull)
                                If nLength < 0 Then
                                    Common.MsgError("Ошибка при разборе поля " & GetDescField(sColumn, sTableForColumn) & " из файла " & FileName & vbNewLine & sTypeColumn, Me.Text)
                                    WriteError(sw, "Ошибка при разборе поля " & GetDescField(sColumn, sTableForColumn) & " из файла " & FileName, sTypeColumn)
                                    WriteTab(sw)
                                    WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                                    Exit Function
                                End If

                                ' Once bTransh is True, later cells are appended even when blank,
                                ' including cells in later rows.
                                If bTransh Then
                                    nCurIndexArray += 1
                                    ReDim Preserve arLoad_Document(nCurIndexArray)

                                    arLoad_Document(nCurIndexArray).NameField = sTableForColumn & "__" & sColumn
                                    arLoad_Document(nCurIndexArray).NameColumn = sColumn
                                    arLoad_Document(nCurIndexArray).NameTable = sTableForColumn

                                    arLoad_Document(nCurIndexArray).Length = nLength
                                    arLoad_Document(nCurIndexArray).Type = sTypeColumn
                                    arLoad_Document(nCurIndexArray).ISNull = sISNull

                                    arLoad_Document(nCurIndexArray).Value = sValue
                                    arLoad_Document(nCurIndexArray).Row = iCurRow
                                    arLoad_Document(nCurIndexArray).PRExistInfoSchet = False
                                    arLoad_Document(nCurIndexArray).PRExistInfoInPart = False
                                    arLoad_Document(nCurIndexArray).PRExistInfoInPartBanks = False
                                    arLoad_Document(nCurIndexArray).PRExistInfoPS = False
                                    arLoad_Document(nCurIndexArray).PRExistInfoDogovor = False
                                    arLoad_Document(nCurIndexArray).PRExistInfoRazresh = False
                                    arLoad_Document(nCurIndexArray).PRExistInfoTransh = False
                                    arLoad_Document(nCurIndexArray).PRExistInfoZaim = False
                                    arLoad_Document(nCurIndexArray).PRExistInfoGraf_Plat = False
                                    arLoad_Document(nCurIndexArray).PRExistInfoGraf_Vozvr = False
                                    arLoad_Document(nCurIndexArray).LoadDoc = sTable
                                End If
                            Next

                        End If
                    Next iRow

                ElseIf tbname = "bmTabF2_R95".ToUpper Then
                    'F2_R95
                    WordDoc.Bookmarks("bmTabF2_R95").Select()
                    ' This table is read from row 3, and its cells are split between ZAIM and
                    ' ZAIM_DOP_INFO below.
                    Dim objTable2_0 As Object = WordApp.Selection.Tables().Item(1)

                    iCurRow = 0
                    iLastRow = 0
                    For iRow As Integer = 3 To objTable2_0.Rows.Count
                        tb = False
                        For iCol As Integer = 2 To objTable2_0.Columns.Count
                            'Удаляем системный конец строки
                            sValue = DeleteSystemSymbol(objTable2_0.Cell(iRow, iCol).Range.Text, False)
                            If sValue.Trim.Length > 0 Then
                                tb = True
                            End If
                        Next iCol

                        If tb Then
                            ' The loop runs one step past the last real column. That extra step
                            ' reads no cell and carries sNumberKvalk instead.
                            For iCol As Integer = 2 To objTable2_0.Columns.Count + 1
                                sValue = ""

                                ' The extra value is filled only if bZaim is already True from an
                                ' earlier non-blank cell in this or a previous row. Otherwise it
                                ' stays empty and, with bZaim still False, nothing is appended for
                                ' it.
                                If iCol = objTable2_0.Columns.Count + 1 Then
                                    If bZaim Then
                                        sValue = sNumberKvalk
                                    End If
                                Else
                                    'Удаляем системный конец строки
                                    sValue = DeleteSystemSymbol(objTable2_0.Cell(iRow, iCol).Range.Text, False)
                                End If

                                If iLastRow <> iRow Then
                                    iCurRow = iCurRow + 1
                                    iLastRow = iRow
                                End If

                                If sValue.Trim.Length > 0 Then
                                    bZaim = True
                                End If

                                ' ZAIM is the default table for each cell; columns 2 and 3 switch
                                ' to ZAIM_DOP_INFO with fixed types and no database lookup.
                                sTableForColumn = "ZAIM"

                                ' With a 6-column table, the extra step has iCol 7, which matches
                                ' no case. Its value is then recorded under ZAIM and VALK, with
                                ' the type and length left from the column 6 lookup.
                                Select Case iCol
                                    Case 2
                                        sTableForColumn = "ZAIM_DOP_INFO"
                                        sColumn = "NAMEP"
                                        ' NAMEP is fixed as nullable varchar(300), and KODS as
                                        ' nullable char(3).
                                        nLength = 300
                                        sISNull = "1"
                                        sTypeColumn = "varchar"
                                    Case 3
                                        sTableForColumn = "ZAIM_DOP_INFO"
                                        sColumn = "KODS"
                                        nLength = 3
                                        sISNull = "1"
                                        sTypeColumn = "char"
                                    Case 4
                                        sColumn = "SUMP"
                                        sTypeColumn = GetTypeCurItemFromDBTable(sColumn, sTableForColumn, nLength, sISNull)
                                    Case 5
                                        sColumn = "SUM_PROC"
                                        sTypeColumn = GetTypeCurItemFromDBTable(sColumn, sTableForColumn, nLength, sISNull)
                                    Case 6
                                        sColumn = "VALK"
                                        sTypeColumn = GetTypeCurItemFromDBTable(sColumn, sTableForColumn, nLength, sISNull)
                                End Select

                                ' The fixed cases set a positive nLength, so only the lookups for
                                ' columns 4 to 6 can trigger this abort.
                                If nLength < 0 Then
                                    Common.MsgError("Ошибка при разборе поля " & GetDescField(sColumn, sTableForColumn) & " из файла " & FileName & vbNewLine & sTypeColumn, Me.Text)
                                    WriteError(sw, "Ошибка при разборе поля " & GetDescField(sColumn, sTableForColumn) & " из файла " & FileName, sTypeColumn)
                                    WriteTab(sw)
                                    WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                                    Exit Function
                                End If

                                ' As in the other tables, once any non-blank cell is seen, every
                                ' later cell and extra value in this table is appended, blank or
                                ' not.
                                If bZaim Then
                                    nCurIndexArray += 1
                                    ReDim Preserve arLoad_Document(nCurIndexArray)

                                    arLoad_Document(nCurIndexArray).NameField = sTableForColumn & "__" & sColumn
                                    arLoad_Document(nCurIndexArray).NameColumn = sColumn
                                    arLoad_Document(nCurIndexArray).NameTable = sTableForColumn

                                    arLoad_Document(nCurIndexArray).Length = nLength
                                    arLoad_Document(nCurIndexArray).Type = sTypeColumn
                                    arLoad_Document(nCurIndexArray).ISNull = sISNull

                                    arLoad_Document(nCurIndexArray).Value = sValue
                                    arLoad_Document(nCurIndexArray).Row = iCurRow
                                    arLoad_Document(nCurIndexArray).PRExistInfoSchet = False
                                    arLoad_Document(nCurIndexArray).PRExistInfoInPart = False
                                    arLoad_Document(nCurIndexArray).PRExistInfoInPartBanks = False
                                    arLoad_Document(nCurIndexArray).PRExistInfoPS = False
                                    arLoad_Document(nCurIndexArray).PRExistInfoDogovor = False
                                    arLoad_Document(nCurIndexArray).PRExistInfoRazresh = False
                                    arLoad_Document(nCurIndexArray).PRExistInfoTransh = False
                                    arLoad_Document(nCurIndexArray).PRExistInfoZaim = False
                                    arLoad_Document(nCurIndexArray).PRExistInfoGraf_Plat = False
                                    arLoad_Document(nCurIndexArray).PRExistInfoGraf_Vozvr = False
                                    arLoad_Document(nCurIndexArray).LoadDoc = sTable
                                End If
                            Next
                        End If
                    Next iRow

                ElseIf tbname = "bmTabF2_R92".ToUpper Then
                    'F2_R92
                    WordDoc.Bookmarks("bmTabF2_R92").Select()
                    ' This table is read from row 5 into GRAF_VOZVR, with columns 2 to 7 mapped.
                    Dim objTable2 As Object = WordApp.Selection.Tables().Item(1)

                    iCurRow = 0
                    iLastRow = 0
                    For iRow As Integer = 5 To objTable2.Rows.Count
                        tb = False
                        For iCol As Integer = 2 To objTable2.Columns.Count
                            'Удаляем системный конец строки
                            sValue = DeleteSystemSymbol(objTable2.Cell(iRow, iCol).Range.Text, False)
                            If sValue.Trim.Length > 0 Then
                                tb = True
                            End If
                        Next iCol

                        If tb Then
                            For iCol As Integer = 2 To objTable2.Columns.Count
                                'Удаляем системный конец строки
                                sValue = DeleteSystemSymbol(objTable2.Cell(iRow, iCol).Range.Text, False)

                                ' The Row counter advances on the first cell read for each filled
                                ' row, here column 2.
                                If iLastRow <> iRow Then
                                    iCurRow = iCurRow + 1
                                    iLastRow = iRow
                                End If

                                If sValue.Trim.Length > 0 Then
                                    bGrafVozvr = True
                                End If

                                sTableForColumn = "GRAF_VOZVR"
                                ' Clearing sColumn for each cell means columns beyond 7 are
                                ' skipped rather than reusing the column 7 name.
                                sColumn = ""

                                Select Case iCol
                                    Case 2
                                        sColumn = "VALK"
                                    Case 3
                                        sColumn = "D_VOZV"
                                    Case 4
                                        sColumn = "SUM_VOZV"
                                    Case 5
                                        sColumn = "D_PROC"
                                    Case 6
                                        sColumn = "SUM_PROC"
                                    Case 7
                                        sColumn = "OS_USL"
                                End Select

                                ' Only mapped columns are looked up, so extra columns cannot cause
                                ' an abort.
                                If sColumn.Trim.Length > 0 Then
                                    sTypeColumn = GetTypeCurItemFromDBTable(sColumn, sTableForColumn, nLength, sISNull)
                                    If nLength < 0 Then
                                        Common.MsgError("Ошибка при разборе поля " & GetDescField(sColumn, sTableForColumn) & " из файла " & FileName & vbNewLine & sTypeColumn, Me.Text)
                                        WriteError(sw, "Ошибка при разборе поля " & GetDescField(sColumn, sTableForColumn) & " из файла " & FileName, sTypeColumn)
                                        WriteTab(sw)
                                        WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                                        Exit Function
                                    End If

                                    ' Once any non-blank cell has been seen, every mapped cell is
                                    ' appended, including blanks in later rows.
                                    If bGrafVozvr Then
                                        nCurIndexArray += 1
                                        ReDim Preserve arLoad_Document(nCurIndexArray)

                                        arLoad_Document(nCurIndexArray).NameField = sTableForColumn & "__" & sColumn
                                        arLoad_Document(nCurIndexArray).NameColumn = sColumn
                                        arLoad_Document(nCurIndexArray).NameTable = sTableForColumn

                                        arLoad_Document(nCurIndexArray).Length = nLength
                                        arLoad_Document(nCurIndexArray).Type = sTypeColumn
                                        arLoad_Document(nCurIndexArray).ISNull = sISNull

                                        arLoad_Document(nCurIndexArray).Value = sValue
                                        arLoad_Document(nCurIndexArray).Row = iCurRow
                                        arLoad_Document(nCurIndexArray).PRExistInfoSchet = False
                                        arLoad_Document(nCurIndexArray).PRExistInfoInPart = False
                                        arLoad_Document(nCurIndexArray).PRExistInfoInPartBanks = False
                                        arLoad_Document(nCurIndexArray).PRExistInfoPS = False
                                        arLoad_Document(nCurIndexArray).PRExistInfoDogovor = False
                                        arLoad_Document(nCurIndexArray).PRExistInfoRazresh = False
                                        arLoad_Document(nCurIndexArray).PRExistInfoTransh = False
                                        arLoad_Document(nCurIndexArray).PRExistInfoZaim = False
                                        arLoad_Document(nCurIndexArray).PRExistInfoGraf_Plat = False
                                        arLoad_Document(nCurIndexArray).PRExistInfoGraf_Vozvr = False
                                        arLoad_Document(nCurIndexArray).LoadDoc = sTable
                                    End If
                                End If
                            Next iCol

                        End If
                    Next iRow

                End If
            End If
        Next varWord

        ' Each entry, including the fixed PS entries and those appended before a flag turned on,
        ' receives the final flags. Every entry therefore reports whether the document as a whole
        ' had data for each table. At this point nCurIndexArray is at least 2 because of the three
        ' fixed entries.
        For iRow As Integer = 0 To nCurIndexArray
            arLoad_Document(iRow).PRExistInfoSchet = bSchet
            arLoad_Document(iRow).PRExistInfoInPart = bInPart
            arLoad_Document(iRow).PRExistInfoInPartBanks = bInPartBanks
            arLoad_Document(iRow).PRExistInfoPS = bPS
            arLoad_Document(iRow).PRExistInfoDogovor = bDogovor
            arLoad_Document(iRow).PRExistInfoRazresh = bRazresh
            arLoad_Document(iRow).PRExistInfoTransh = bTransh
            arLoad_Document(iRow).PRExistInfoZaim = bZaim
            arLoad_Document(iRow).PRExistInfoGraf_Plat = bGrafPlat
            arLoad_Document(iRow).PRExistInfoGraf_Vozvr = bGrafVozvr
        Next iRow

        ' True is returned only after both passes complete without a lookup failure.
        FillArrayFieldsPS_138I = True
    End Function
End Class
