' Reads an open Word document into the array arLoad_Document, one entry per value, each holding
' its target table, column, SQL type, length, nullability and row number. Document variables named
' TABLE__COLUMN, or bare names that fall under sTable, are read first as header entries with Row
' 0. Next, the table at bookmark bmTabPRIM is collected as row-number/note pairs. Each non-empty
' row of the table at bookmark bmTabSPR then becomes a numbered group of entries: its mapped
' cells, its note, the SPR_VAL_OPR variables repeated for that row, and five fixed columns. Column
' metadata comes from GetTypeCurItemFromDBTable, and a negative length aborts the whole load.
Imports System.Data.SqlClient

Imports ELSANOR.Common
Imports ELSANOR.IMPORT_EXPORT_DATA

Partial Public Class FrmLoadWord
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns True only after every pass finishes. Each abort path exits with False and leaves
    ''' arLoad_Document holding whatever entries were added before the failure. Tables are reached
    ''' through WordApp.Selection after selecting a bookmark, so the document's selection moves as a
    ''' side effect. sTable serves both as the default table for unprefixed variable names and as
    ''' the LoadDoc value stamped on every entry. FileName appears only in error and log text.
    ''' </summary>
    Private Function FillArrayFieldsSPR_VAL_OPR_138I_3865U(ByVal WordApp As Object, ByVal WordDoc As Object, ByVal FileName As String, ByRef arLoad_Document() As strLoad_Document, ByVal sTable As String) As Boolean

        Dim sType As String = "" ' тип текущего поля в таблице базы данных
        Dim sNameTable As String = "" ' имя таблицы базы данных
        Dim sNameColumn As String = "" ' имя поля в таблице базы данных
        Dim iLen As Integer = 0 ' длина текущего поля, в соответствии с базой данных
        Dim sNULL As String = "" ' может ли быть пустым текущее поле?
        Dim oVariable As Object ' содержит Имя и значение текущей переменной Word
        Dim iCounter As Integer = -1 ' счетчик ячеек массива
        Dim sValue As String = "" ' значение, считанное из переменной Word

        Dim oBookmark As Object ' закладка WORD
        Dim bPRExistInfoSchet As Boolean = False ' проверка наличия в файле информации, необходимой для вставки в таблицы SCHET базы данных
        Dim bPRExistInfoInPart As Boolean = False ' проверка наличия в файле информации, необход.для вставки в табл., входящие в PARTIN (банки)
        Dim bPRExistInfoInPartBanks As Boolean = False ' проверка наличия в файле информации, входящей в список банк-участников
        Dim bPRExistInfoPS As Boolean = False ' проверка наличия в файле информации, необходимой для вставки в таблицы PS базы данных
        Dim bPRExistInfoDogovor As Boolean = False ' проверка наличия в файле информации, необходимой для вставки в таблицы DOGOVOR базы данных
        Dim bPRExistInfoRazresh As Boolean = False ' проверка наличия в файле информации, необходимой для вставки в таблицы RAZRESH базы данных
        Dim bPRExistInfoTransh As Boolean = False ' проверка наличия в файле информации, необходимой для вставки в таблицы TRANSH базы данных
        Dim bPRExistInfoZaim As Boolean = False ' проверка наличия в файле информации, необходимой для вставки в таблицы ZAIM базы данных
        Dim bPRExistInfoGraf_Plat As Boolean = False ' проверка наличия в файле информации, необходимой для вставки в таблицы GRAF_PLAT базы данных
        Dim bPRExistInfoGraf_Vozvr As Boolean = False ' проверка наличия в файле информации, необходимой для вставки в таблицы GRAF_VOZVR базы данных

        Dim s_val As String = ""
        Dim iTR As Integer = 0
        Dim ValP As String = ""
        Dim SumP As String = ""
        ' Index of the last filled entry, where -1 means none. Every append increments it and then
        ' does ReDim Preserve, so after the first append the array length is always N_Row + 1.
        Dim N_Row As Integer = -1
        Dim NDog As String = ""
        ' iBookMarks is the 1-based number given to each non-empty bmTabSPR row and written into
        ' Row. sBookMarks holds the Word row index that number was last assigned to.
        Dim iBookMarks As Integer
        Dim sBookMarks As Integer
        FillArrayFieldsSPR_VAL_OPR_138I_3865U = False

        ' Leaves one default element so the array is never Nothing. Because N_Row starts at -1,
        ' the first append writes into that same index 0. If nothing is appended, the array still
        ' has one empty element while N_Row stays -1.
        ReDim arLoad_Document(0)
        N_Row = -1
        ' First pass: one Row 0 entry per document variable, except SPR_VAL_OPR and SYSTEM ones.
        For Each oVariable In WordDoc.Variables
            ' IndexOf > 0 requires "__" after at least one character. For example, "SCHET__KODV"
            ' splits into table "SCHET" and column "KODV". A name with no "__", or one that starts
            ' with "__", is used whole as the column under sTable.
            If oVariable.name.ToString.Trim.IndexOf("__") > 0 Then
                sNameTable = oVariable.Name.ToString.Trim.Substring(0, oVariable.Name.ToString.Trim.IndexOf("__"))
                sNameColumn = oVariable.Name.ToString.Trim.Substring(oVariable.Name.ToString.Trim.IndexOf("__") + 2, (oVariable.Name.ToString.Trim.Length) - (oVariable.Name.ToString.Trim.IndexOf("__") + 2))
            Else
                sNameTable = sTable
                sNameColumn = oVariable.Name.ToString.Trim
            End If

            ' SPR_VAL_OPR variables are not emitted here because the third pass repeats them for
            ' every table row. An unprefixed name gets sNameTable = sTable first, so if sTable is
            ' "SPR_VAL_OPR", all unprefixed variables are skipped here as well and picked up in
            ' the third pass instead.
            If sNameTable = "SPR_VAL_OPR" Or sNameTable = "SYSTEM" Then Continue For
            ' Only a SCHET variable raises this document-level flag. The flag reaches the entries
            ' through the final loop, not through the per-entry assignments.
            If sNameTable = "SCHET" Then bPRExistInfoSchet = True
            ' TELEX bypasses the schema lookup with fixed varchar(40) and ISNull "0". It is always
            ' filed under RESIDENTS, whatever table prefix the variable had.
            If sNameColumn = "TELEX" Then
                sType = "varchar"
                iLen = 40
                sNULL = "0"
                sNameColumn = "TELEX"
                sNameTable = "RESIDENTS"
            Else
                ' Returns the column type and fills iLen and sNULL by reference. A negative iLen
                ' signals failure, and sType is then shown as the detail text of the error.
                sType = GetTypeCurItemFromDBTable(sNameColumn, sNameTable, iLen, sNULL)
            End If
            ' Reports through MsgError and the WriteError/WriteTab/WriteString calls, then exits
            ' with the result still False. Entries already appended stay in the array.
            If iLen < 0 Then
                MsgError("Ошибка при разборе поля " & GetDescField(oVariable.Name, sTable) & " из файла " & FileName & ControlChars.NewLine & sType, Me.Text)
                WriteError(sw, "Ошибка при разборе поля " & GetDescField(oVariable.Name, sTable) & " из файла " & FileName, sType)
                WriteTab(sw)
                WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                Exit Function
            End If

            ' The exact string "810" becomes "643", and only for SCHET.KODV. Any other value,
            ' including one with surrounding spaces, is copied unchanged.
            If sNameTable = "SCHET" And sNameColumn = "KODV" And oVariable.value.ToString = "810" Then
                sValue = "643"
            Else
                sValue = oVariable.value.ToString
            End If

            ' Appends by growing the array by one and preserving earlier entries, which costs a
            ' copy per entry.
            N_Row += 1
            ReDim Preserve arLoad_Document(N_Row)
            With arLoad_Document(N_Row)
                .NameField = oVariable.name.ToString
                .NameColumn = sNameColumn
                .NameTable = sNameTable
                .Length = iLen
                .Type = sType
                .ISNull = sNULL


                .Value = sValue
                ' Row 0 marks these as document-level values, unlike table rows, which are
                ' numbered from 1.
                .Row = 0
                ' These per-entry flags are placeholders; the final loop overwrites all of them
                ' with the document-level values.
                .PRExistInfoSchet = False
                .PRExistInfoInPart = False
                .PRExistInfoInPartBanks = False 'Проверяем наличие информации о банках-участниках организации
                .PRExistInfoPS = False
                .PRExistInfoDogovor = False
                .PRExistInfoRazresh = False
                .PRExistInfoTransh = False
                .PRExistInfoZaim = False
                .PRExistInfoGraf_Plat = False
                .PRExistInfoGraf_Vozvr = False
                ' LoadDoc records the sTable the caller loaded with, not the entry's own table.
                .LoadDoc = sTable
            End With
        Next

        Dim OTRAS As String = ""
        Dim iRows As Integer = 0
        Dim iColumns As Integer = 0
        Dim PRExist As Boolean = False
        Dim sPole As String = ""
        Dim sTable1 As String = ""
        ' M_Prim is the last used index of stPRI. stPRI stays Nothing until the first filled note
        ' row is found.
        Dim M_Prim As Integer = -1
        Dim stPRI() As stPRIM = Nothing

        'Поиск примечаний для 138-И
        For Each oBookmark In WordDoc.Bookmarks
            ' The bookmark name is matched case-insensitively while scanning the Bookmarks
            ' collection.
            If oBookmark.NAME.ToString.Trim.ToUpper = "bmTabPRIM".ToUpper Then
                ' Selecting the bookmark lets the code take the first table in the selection,
                ' which is the table that holds the bookmark.
                WordDoc.Bookmarks("bmTabPRIM").Select()
                With WordApp.Selection.Tables.Item(1)
                    iRows = .Rows.Count()
                    ' Row 1 is skipped as a header; data rows start at 2.
                    For iTR = 2 To iRows
                        PRExist = False 'Не нашли информацию в строке
                        iColumns = .Columns.Count()
                        For iTC = 1 To iColumns
                            ' Cell text is passed through DeleteSystemSymbol before the emptiness
                            ' test. A row counts as filled if any of its cells has non-blank text.
                            OTRAS = DeleteSystemSymbol(.Cell(iTR, iTC).Range.Text, False)
                            If OTRAS.Trim.Length > 0 Then
                                PRExist = True
                                Exit For
                            End If
                        Next

                        If PRExist Then
                            ' Grows stPRI by one element for each filled note row.
                            M_Prim = M_Prim + 1 : ReDim Preserve stPRI(M_Prim)
                            ' Column 1 holds the row number as text and column 2 holds the note.
                            ' Later they are matched by exact string equality with
                            ' iBookMarks.ToString, so "1" pairs with table row number 1.
                            stPRI(M_Prim).Row = DeleteSystemSymbol(.Cell(iTR, 1).Range.Text, False)
                            stPRI(M_Prim).Prim = DeleteSystemSymbol(.Cell(iTR, 2).Range.Text, False)
                        End If

                    Next 'Перебираем все строки

                End With


            End If
        Next


        'Теперь собираем сведения по операциям
        For Each oBookmark In WordDoc.Bookmarks
            ' Second pass over the operations table; every non-empty row produces its own group of
            ' entries.
            If oBookmark.NAME.ToString.Trim.ToUpper = "bmTabSPR".ToUpper Then
                WordDoc.Bookmarks("bmTabSPR").Select()
                With WordApp.Selection.Tables.Item(1)
                    ' Numbering starts at 1, tied to Word row 4, the first data row.
                    iBookMarks = 1
                    sBookMarks = 4
                    iRows = .Rows.Count()
                    ' Rows 1 to 3 are headers; data starts at row 4.
                    For iTR = 4 To iRows
                        PRExist = False 'Не нашли информацию в строке
                        iColumns = .Columns.Count()
                        ' Emptiness is judged from column 2 onward, so text only in column 1 does
                        ' not make a row count.
                        For iTC = 2 To iColumns
                            sPole = DeleteSystemSymbol(.Cell(iTR, iTC).Range.Text, False)

                            OTRAS = sPole
                            If OTRAS.Trim.Length > 0 Then
                                PRExist = True
                                Exit For
                            End If
                        Next

                        If PRExist Then 'Строка не пустая - переносим сведения в массив

                            ' The loop runs one column past the table's width. That extra index is
                            ' not a real cell; it pulls this row's note from stPRI.
                            For iTC = 1 To .Columns.Count() + 1
                                If iTC = .Columns.Count() + 1 Then
                                    OTRAS = ""
                                    ' With no notes table, or no filled note rows, stPRI is
                                    ' Nothing and the note stays empty.
                                    If Not stPRI Is Nothing Then
                                        For Each stP In stPRI
                                            If stP.Row = iBookMarks.ToString Then
                                                OTRAS = stP.Prim
                                                Exit For
                                            End If
                                        Next
                                    End If
                                Else
                                    sPole = DeleteSystemSymbol(.Cell(iTR, iTC).Range.Text, False)
                                    OTRAS = sPole
                                End If

                                ' The number in column 10 is routed by column 12. Column 12 is
                                ' read here, before the Select, so Case 10 sees this row's value
                                ' rather than the previous row's.
                                If iTC = 10 Then
                                    NDog = DeleteSystemSymbol(.Cell(iTR, iTC + 2).Range.Text, False)
                                End If

                                ' This runs on the row's first column, so the number is current
                                ' before any entry of the row is written. Worked trace: filled
                                ' rows 4 and 5 get 1 and 2, because row 4 equals the initial
                                ' sBookMarks and each later new row adds one.
                                If sBookMarks <> iTR Then
                                    iBookMarks += 1
                                    sBookMarks = iTR
                                End If
                                ' Reset for each column, so a column without a mapping leaves
                                ' sNameColumn empty and is skipped.
                                sTable1 = "SPR_VAL_OPR"
                                sNameColumn = ""
                                ' Columns 3 and 11, and any column after 17, have no mapping and
                                ' produce no entry.
                                Select Case iTC
                                    Case 1
                                        sNameColumn = "NPP"
                                    Case 2
                                        sNameColumn = "N_UVED"
                                    Case 4
                                        sNameColumn = "D_UVED"
                                    Case 5
                                        sNameColumn = "D_SPR"
                                    Case 6
                                        sNameColumn = "DIRECTION"
                                    Case 7
                                        sNameColumn = "KODOP"
                                    Case 8
                                        sNameColumn = "VALP"
                                        ' ValP and SumP are stored so that later columns of the
                                        ' same row can fall back to them. Columns are processed in
                                        ' ascending order, so 8 and 9 are always read before 13
                                        ' and 14.
                                        ValP = OTRAS.Trim
                                    Case 9
                                        sNameColumn = "SUMP"
                                        SumP = OTRAS
                                    Case 10
                                        ' When column 12 has text, the number in column 10 goes to
                                        ' SPR_VAL_OPR.N_DOG. Otherwise it is stored as PS.N_PS.
                                        If NDog.Trim.Length > 0 Then
                                            sNameColumn = "N_DOG"
                                        Else
                                            sNameColumn = "N_PS"
                                            sTable1 = "PS"
                                        End If
                                    Case 12
                                        sNameColumn = "D_DOG"
                                    Case 13
                                        sNameColumn = "VALK"
                                        ' An empty VALK takes column 8's trimmed value. An empty
                                        ' SUMK takes column 9's value untrimmed.
                                        If OTRAS.Trim.Length = 0 Then OTRAS = ValP
                                    Case 14
                                        sNameColumn = "SUMK"
                                        If OTRAS.Trim.Length = 0 Then OTRAS = SumP
                                    Case 15
                                        sNameColumn = "D_AVANS"
                                    Case 16
                                        sNameColumn = "D_OZHID"
                                    Case 17
                                        ' Whatever lands at index 17 becomes PRIM. With a
                                        ' 16-column table, that is the extra index, so PRIM gets
                                        ' the note. With 17 columns, PRIM comes from the cell
                                        ' itself, and the note at index 18 goes unused.
                                        sNameColumn = "PRIM"
                                End Select
                                ' Unmapped columns fall through here without metadata lookup or an
                                ' entry.
                                If sNameColumn.Trim.Length > 0 Then

                                    sType = GetTypeCurItemFromDBTable(sNameColumn, sTable1, iLen, sNULL)

                                    ' N_PS is forced to nullable, "1", whatever the schema lookup
                                    ' reported.
                                    If sNameColumn = "N_PS" Then sNULL = "1"

                                    If iLen < 0 Then
                                        ' The message names the failing column.
                                        MsgError("Ошибка при разборе поля " & GetDescField(sNameColumn, sTable1) & " из файла " & FileName & ControlChars.NewLine & sType, Me.Text)

                                        WriteError(sw, "Ошибка при разборе поля " & GetDescField(sNameColumn, sTable1) & " из файла " & FileName, sType)

                                        WriteTab(sw)
                                        WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                                        Exit Function
                                    End If

                                    N_Row += 1
                                    ReDim Preserve arLoad_Document(N_Row)
                                    With arLoad_Document(N_Row)
                                        ' Builds NameField in the same TABLE__COLUMN form that
                                        ' document variables use, e.g. "SPR_VAL_OPR__KODOP".
                                        .NameField = sTable1 & "__" & sNameColumn
                                        .NameColumn = sNameColumn
                                        .NameTable = sTable1
                                        .Length = iLen
                                        .Type = sType
                                        .ISNull = sNULL

                                        .Value = OTRAS
                                        ' Every cell entry of a row carries the same iBookMarks
                                        ' number, which groups them into one record.
                                        .Row = iBookMarks
                                        .PRExistInfoSchet = False
                                        .PRExistInfoInPart = False
                                        .PRExistInfoInPartBanks = False 'Проверяем наличие информации о банках-участниках организации
                                        .PRExistInfoPS = False
                                        .PRExistInfoDogovor = False
                                        .PRExistInfoRazresh = False
                                        .PRExistInfoTransh = False
                                        .PRExistInfoZaim = False
                                        .PRExistInfoGraf_Plat = False
                                        .PRExistInfoGraf_Vozvr = False
                                        .LoadDoc = sTable
                                    End With
                                End If
                            Next

                            ' Third pass, repeated for every non-empty row: SPR_VAL_OPR variables
                            ' are copied into this row's group. A document with N filled rows
                            ' therefore produces N copies of each variable.
                            For Each oVariable In WordDoc.Variables
                                ' Assigning Nothing to an Integer sets it to 0, clearing the
                                ' length left from the previous variable.
                                iLen = Nothing
                                If oVariable.name.ToString.Trim.IndexOf("__") > 0 Then
                                    sNameTable = oVariable.Name.ToString.Trim.Substring(0, oVariable.Name.ToString.Trim.IndexOf("__"))
                                    sNameColumn = oVariable.Name.ToString.Trim.Substring(oVariable.Name.ToString.Trim.IndexOf("__") + 2, (oVariable.Name.ToString.Trim.Length) - (oVariable.Name.ToString.Trim.IndexOf("__") + 2))
                                Else
                                    sNameTable = sTable
                                    sNameColumn = oVariable.Name.ToString.Trim
                                End If

                                ' Only SPR_VAL_OPR-prefixed variables, or all unprefixed ones when
                                ' sTable is "SPR_VAL_OPR", are emitted here. The rest were handled
                                ' in the first pass.
                                If sNameTable = "SPR_VAL_OPR" Then
                                    s_val = oVariable.value.ToString

                                    ' These five names skip the schema lookup with fixed varchar
                                    ' metadata and nullable "1". They are filed under sTable, not
                                    ' under SPR_VAL_OPR.
                                    If sNameColumn = "DOL_UPOLNOMR1" Then
                                        sType = "varchar"
                                        iLen = 100
                                        sNULL = "1"
                                        sNameColumn = "DOL_UPOLNOMR1"
                                        sNameTable = sTable
                                    ElseIf sNameColumn = "DOL_UPOLNOMR2" Then
                                        sType = "varchar"
                                        iLen = 100
                                        sNULL = "1"
                                        sNameColumn = "DOL_UPOLNOMR2"
                                        sNameTable = sTable
                                    ElseIf sNameColumn = "FIO_UPOLNOMR1" Then
                                        sType = "varchar"
                                        iLen = 100
                                        sNULL = "1"
                                        sNameColumn = "FIO_UPOLNOMR1"
                                        sNameTable = sTable
                                    ElseIf sNameColumn = "FIO_UPOLNOMR2" Then
                                        sType = "varchar"
                                        iLen = 100
                                        sNULL = "1"
                                        sNameColumn = "FIO_UPOLNOMR2"
                                        sNameTable = sTable
                                    ElseIf sNameColumn = "U_ISB_ID" Then
                                        sType = "varchar"
                                        iLen = 40
                                        sNULL = "1"
                                        sNameColumn = "U_ISB_ID"
                                        sNameTable = sTable
                                        ' A non-empty U_ISB_ID gets the row number appended, e.g.
                                        ' "AB" in row 2 becomes "AB2", so each row's value
                                        ' differs. An empty value stays empty.
                                        If s_val.Trim.Length > 0 Then
                                            s_val = s_val & iBookMarks
                                        End If
                                    Else
                                        ' Any other SPR_VAL_OPR variable gets its type and length
                                        ' from the schema lookup.
                                        sType = GetTypeCurItemFromDBTable(sNameColumn, sNameTable, iLen, sNULL)
                                    End If

                                    ' Same abort as the first pass, naming the variable and
                                    ' exiting with False.
                                    If iLen < 0 Then
                                        MsgError("Ошибка при разборе поля " & GetDescField(oVariable.Name, sTable) & " из файла " & FileName & ControlChars.NewLine & sType, Me.Text)

                                        WriteError(sw, "Ошибка при разборе поля " & GetDescField(oVariable.Name, sTable) & " из файла " & FileName, sType)

                                        WriteTab(sw)
                                        WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                                        Exit Function
                                    End If

                                    N_Row += 1
                                    ReDim Preserve arLoad_Document(N_Row)
                                    With arLoad_Document(N_Row)
                                        .NameField = oVariable.name.ToString
                                        .NameColumn = sNameColumn
                                        .NameTable = sNameTable
                                        .Length = iLen
                                        .Type = sType
                                        .ISNull = sNULL


                                        ' s_val is taken fresh from the variable for each row
                                        ' before the U_ISB_ID suffix is applied, so suffixes never
                                        ' stack across rows.
                                        .Value = s_val
                                        .Row = iBookMarks
                                        .PRExistInfoSchet = False
                                        .PRExistInfoInPart = False
                                        .PRExistInfoInPartBanks = False 'Проверяем наличие информации о банках-участниках организации
                                        .PRExistInfoPS = False
                                        .PRExistInfoDogovor = False
                                        .PRExistInfoRazresh = False
                                        .PRExistInfoTransh = False
                                        .PRExistInfoZaim = False
                                        .PRExistInfoGraf_Plat = False
                                        .PRExistInfoGraf_Vozvr = False
                                        .LoadDoc = sTable
                                    End With
                                End If
                            Next

                            ' Five fixed SPR_VAL_OPR entries follow for each row, all with this
                            ' row's number.
                            sNameTable = "SPR_VAL_OPR"
                            N_Row += 1
                            ReDim Preserve arLoad_Document(N_Row)
                            With arLoad_Document(N_Row)
                                .NameField = "VO_ID"
                                .NameColumn = "VO_ID"
                                .NameTable = sNameTable
                                .Length = 20
                                .Type = "int"
                                ' ISNull receives the number 0 here, where other entries receive
                                ' strings such as "0" or "1".
                                .ISNull = 0


                                ' VO_ID, SPR_ID, NPP and PS_ID all get "0" as their value.
                                .Value = "0"
                                .Row = iBookMarks
                                .PRExistInfoSchet = False
                                .PRExistInfoInPart = False
                                .PRExistInfoInPartBanks = False
                                .PRExistInfoPS = False
                                .PRExistInfoDogovor = False
                                .PRExistInfoRazresh = False
                                .PRExistInfoTransh = False
                                .PRExistInfoZaim = False
                                .PRExistInfoGraf_Plat = False
                                .PRExistInfoGraf_Vozvr = False
                                .LoadDoc = sTable
                            End With

                            N_Row += 1
                            ReDim Preserve arLoad_Document(N_Row)
                            With arLoad_Document(N_Row)
                                .NameField = "SPR_ID"
                                .NameColumn = "SPR_ID"
                                .NameTable = sNameTable
                                .Length = 20
                                .Type = "int"
                                .ISNull = 0


                                .Value = "0"
                                .Row = iBookMarks
                                .PRExistInfoSchet = False
                                .PRExistInfoInPart = False
                                .PRExistInfoInPartBanks = False
                                .PRExistInfoPS = False
                                .PRExistInfoDogovor = False
                                .PRExistInfoRazresh = False
                                .PRExistInfoTransh = False
                                .PRExistInfoZaim = False
                                .PRExistInfoGraf_Plat = False
                                .PRExistInfoGraf_Vozvr = False
                                .LoadDoc = sTable
                            End With

                            N_Row += 1
                            ReDim Preserve arLoad_Document(N_Row)
                            With arLoad_Document(N_Row)
                                ' NPP can also come from column 1 as "SPR_VAL_OPR__NPP". This
                                ' entry differs from that one only by NameField "NPP" and value
                                ' "0", so both share the same row.
                                .NameField = "NPP"
                                .NameColumn = "NPP"
                                .NameTable = sNameTable
                                .Length = 20
                                .Type = "int"
                                .ISNull = 0


                                .Value = "0"
                                .Row = iBookMarks
                                .PRExistInfoSchet = False
                                .PRExistInfoInPart = False
                                .PRExistInfoInPartBanks = False
                                .PRExistInfoPS = False
                                .PRExistInfoDogovor = False
                                .PRExistInfoRazresh = False
                                .PRExistInfoTransh = False
                                .PRExistInfoZaim = False
                                .PRExistInfoGraf_Plat = False
                                .PRExistInfoGraf_Vozvr = False
                                .LoadDoc = sTable
                            End With

                            N_Row += 1
                            ReDim Preserve arLoad_Document(N_Row)
                            With arLoad_Document(N_Row)
                                .NameField = "PS_ID"
                                .NameColumn = "PS_ID"
                                .NameTable = sNameTable
                                .Length = 20
                                .Type = "int"
                                .ISNull = 0


                                .Value = "0"
                                .Row = iBookMarks
                                .PRExistInfoSchet = False
                                .PRExistInfoInPart = False
                                .PRExistInfoInPartBanks = False
                                .PRExistInfoPS = False
                                .PRExistInfoDogovor = False
                                .PRExistInfoRazresh = False
                                .PRExistInfoTransh = False
                                .PRExistInfoZaim = False
                                .PRExistInfoGraf_Plat = False
                                .PRExistInfoGraf_Vozvr = False
                                .LoadDoc = sTable
                            End With

                            N_Row += 1
                            ReDim Preserve arLoad_Document(N_Row)
                            With arLoad_Document(N_Row)
                                ' Each row is marked with PRIZ_138 = "1", a char(1) column.
                                .NameField = sNameTable & "__PRIZ_138"
                                .NameColumn = "PRIZ_138"
                                .NameTable = sNameTable
                                .Length = 1
                                .Type = "char"
                                .ISNull = 0


                                .Value = "1"
                                .Row = iBookMarks
                                .PRExistInfoSchet = False
                                .PRExistInfoInPart = False
                                .PRExistInfoInPartBanks = False
                                .PRExistInfoPS = False
                                .PRExistInfoDogovor = False
                                .PRExistInfoRazresh = False
                                .PRExistInfoTransh = False
                                .PRExistInfoZaim = False
                                .PRExistInfoGraf_Plat = False
                                .PRExistInfoGraf_Vozvr = False
                                .LoadDoc = sTable
                            End With

                        End If 'Строка не пустая - переносим сведения в массив
                    Next 'Перебираем все строки

                End With


            End If
        Next

        ' Copies the document-level flags onto indexes 0 to N_Row. When N_Row is -1, the loop does
        ' not run and the placeholder element keeps its defaults.
        For iTR = 0 To N_Row
            arLoad_Document(iTR).PRExistInfoSchet = bPRExistInfoSchet
            arLoad_Document(iTR).PRExistInfoInPart = bPRExistInfoInPart
            arLoad_Document(iTR).PRExistInfoInPartBanks = bPRExistInfoInPartBanks
            arLoad_Document(iTR).PRExistInfoPS = bPRExistInfoPS
            arLoad_Document(iTR).PRExistInfoDogovor = bPRExistInfoDogovor
            arLoad_Document(iTR).PRExistInfoRazresh = bPRExistInfoRazresh
            arLoad_Document(iTR).PRExistInfoTransh = bPRExistInfoTransh
            arLoad_Document(iTR).PRExistInfoZaim = bPRExistInfoZaim
            arLoad_Document(iTR).PRExistInfoGraf_Plat = bPRExistInfoGraf_Plat
            arLoad_Document(iTR).PRExistInfoGraf_Vozvr = bPRExistInfoGraf_Vozvr
        Next

        ' Reached only when no lookup failed, so True means every entry has metadata from the
        ' schema or from the fixed values.
        FillArrayFieldsSPR_VAL_OPR_138I_3865U = True
    End Function

End Class
