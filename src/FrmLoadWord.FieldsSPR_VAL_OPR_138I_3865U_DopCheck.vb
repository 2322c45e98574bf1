' Reads an open Word document through late-bound Word objects and turns its bookmarks and two
' bookmarked tables into a flat list of load entries, each holding table, column, type, length,
' nullability, value and row. The one function makes four passes over the bookmarks: "gbm"
' bookmarks for tables other than SPR_VAL_OPR, the notes table under bmTabPRIM, a numbering check
' of the table under bmTabSPR, and a second walk of that table that emits a group of entries for
' each filled row. Column types come from GetTypeCurItemFromDBTable, except for a few fields with
' fixed types. On an error it reports through MsgError and the log writer sw and returns False.
' The caller gets the entries back through the ByRef array.
Imports System.Xml
Imports System.Windows.Forms.Form

Imports ELSANOR.Constants
Imports ELSANOR.CLS_ADO

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports ELSANOR.Progress

Imports ELSANOR.ClsStructDataB

Partial Public Class FrmLoadWord
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns True only when every pass finishes and the bmTabSPR table has at least one filled
    ''' row. Every Exit Function before the end leaves the result False. WordApp and WordDoc are
    ''' used late-bound, so their members are resolved at run time. arLoad_Document is replaced, not
    ''' appended to.
    ''' </summary>
    Private Function FillArrayFieldsSPR_VAL_OPR_138I_3865U_DopCheck(ByVal WordApp As Object, ByVal WordDoc As Object,
                                                    ByVal FileName As String, ByRef arLoad_Document() As IMPORT_EXPORT_DATA.strLoad_Document,
                                               ByVal sTable As String) As Boolean
        '
        Dim TypeF = ""
        ' Table1 and Field hold the target table and column, taken from the current bookmark name
        ' or chosen by table column. They are reused across all passes and overwritten before each
        ' use.
        Dim Table1 = ""
        Dim Field = ""
        ' Length and ISNull are set either by the type lookup or by the fixed-type cases. A
        ' negative Length is treated as a failed lookup and aborts the load.
        Dim Length = 0
        Dim ISNull = ""
        Dim NList As Object
        ' j is the index of the last filled entry in arLoad_Document, with -1 meaning none yet.
        ' Each append increments it before ReDim Preserve.
        Dim j = -1
        Dim ValueVal = ""
        Dim NList3 As Object
        Dim TmpS = ""

        ' FlagInfo becomes True only in the last pass, when a bmTabSPR row has text in column 2 or
        ' later. If it stays False, the function fails at the end.
        Dim FlagInfo = False
        ' Of these existence flags, only PRExistInfoSCHET can become True in this function. At the
        ' end, all of them are copied onto every entry.
        Dim PRExistInfoSCHET = False
        Dim PRExistInfoInPart = False
        Dim PRExistInfoInPartBanks = False
        Dim PRExistInfoPS = False
        Dim PRExistInfoDogovor = False
        Dim PRExistInfoRazresh = False
        Dim PRExistInfoTransh = False
        Dim PRExistInfoZaim = False
        Dim PRExistInfoGraf_Plat = False
        Dim PRExistInfoGraf_Vozvr = False

        ' The result is set to False first, so every early Exit Function reports failure.
        FillArrayFieldsSPR_VAL_OPR_138I_3865U_DopCheck = False

        ' Starts from a one-element array. The first append re-dimensions to index 0 again, so
        ' this default element is overwritten. If nothing is appended, the array keeps that one
        ' empty element.
        ReDim arLoad_Document(0)
        j = -1

        'заполняем информацией из Закладки (информация из СПРАВКИ)
        For Each NList In WordDoc.Bookmarks
            ' Only bookmarks whose trimmed name starts with "gbm" carry field values. The
            ' three-character prefix is cut off below to get the table and field.
            If NList.name.ToString.Trim.Substring(0, 3) = "gbm" Then
                '
                WordDoc.Bookmarks(NList.name.ToString.Trim).Select()
                Dim txtsel As String
                txtsel = WordApp.Selection.Text
                ' DeleteSystemSymbol produces the cleaned text used as the value. The raw text is
                ' then written back, unchanged, into the selection.
                Dim tt = DeleteSystemSymbol(txtsel)
                WordApp.Selection.Text = txtsel
                '
                TmpS = tt

                'Определим тип параметра 
                If NList.name.ToString.Trim.IndexOf("__") <= 0 Then
                    ' With no "__" after the prefix, the field belongs to the table passed in
                    ' sTable, e.g. "gbmN_UVED" gives table sTable and field "N_UVED". IndexOf
                    ' returns -1 when "__" is absent, and it cannot be 0 because the name begins
                    ' with "gbm".
                    Table1 = sTable
                    Field = NList.Name.ToString.Trim.Substring(3, NList.Name.ToString.Trim.Length - 3)
                Else
                    ' With "__", the text between the prefix and "__" is the table and the rest is
                    ' the field. For example, "gbmSCHET__KODV" gives table "SCHET" and field
                    ' "KODV".
                    Table1 = NList.Name.ToString.Trim.Substring(3, NList.Name.ToString.Trim.IndexOf("__") - 3)
                    Field = NList.Name.ToString.Trim.Substring(NList.Name.ToString.Trim.IndexOf("__") + 2, NList.Name.ToString.Trim.Length - (NList.Name.ToString.Trim.IndexOf("__") + 2))
                End If

                ' Bookmarks for SPR_VAL_OPR are skipped here. They are handled in the last pass,
                ' once for each filled row, where they get that row's number.
                If Table1 <> "SPR_VAL_OPR" Then

                    ' A non-empty SCHET bookmark marks SCHET data as present. The flag reaches the
                    ' entries only after the last pass.
                    If Table1 = "SCHET" And TmpS.Length > 0 Then
                        PRExistInfoSCHET = True
                    End If

                    ' TELEX is not looked up. It gets the fixed type varchar, length 40 and ISNull
                    ' "0", and is routed to table RESIDENTS whatever table the bookmark named.
                    If Field = "TELEX" Then
                        TypeF = "varchar"
                        Length = 40
                        ISNull = "0"
                        Field = "TELEX"
                        Table1 = "RESIDENTS"
                    Else
                        ' For other fields the type comes from the description of Table1. The same
                        ' call also sets Length and ISNull.
                        TypeF = GetTypeCurItemFromDBTable(Field, Table1, Length, ISNull)
                    End If

                    ' A negative Length means the lookup failed. TypeF is appended to the message
                    ' as detail, and the load stops with False.
                    If Length < 0 Then
                        ' MsgError shows the message. WriteError, WriteTab and WriteString then
                        ' record it in the log writer sw.
                        MsgError("Ошибка при разборе поля " & GetDescField(NList.Name, sTable) & " из файла " & FileName & vbCrLf & TypeF, Text)
                        WriteError(sw, "Ошибка при разборе поля " & GetDescField(NList.Name, sTable) & " из файла " & FileName, TypeF)
                        WriteTab(sw)
                        WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                        Exit Function
                    End If


                    ' For SCHET.KODV, the value is three characters cut from the bookmark text at
                    ' index 5, with "810" replaced by "643". Example: "40702810900000000001"
                    ' yields "810" and stores "643", while "40702840..." stores "840". Text of
                    ' seven characters or fewer gives an empty value.
                    If Table1 = "SCHET" And Field = "KODV" Then
                        If TmpS.Length > 7 Then
                            If TmpS.Substring(5, 3) = "810" Then
                                ValueVal = "643"
                            Else
                                ValueVal = TmpS.Substring(5, 3)
                            End If
                        Else
                            ValueVal = ""
                        End If
                    Else
                        ValueVal = TmpS
                    End If

                    ' ReDim Preserve grows the array by one and keeps the earlier entries.
                    j = j + 1
                    ReDim Preserve arLoad_Document(j)

                    ' NameField keeps the bookmark name without "gbm", e.g. "SCHET__KODV".
                    ' NameColumn and NameTable hold the possibly rerouted column and table. Row 0
                    ' sets these entries apart from the table rows, which are numbered from 1.
                    arLoad_Document(j).NameField = NList.Name.ToString.Trim.Substring(3, NList.Name.ToString.Trim.Length - 3)
                    arLoad_Document(j).NameColumn = Field
                    arLoad_Document(j).NameTable = Table1
                    arLoad_Document(j).Length = Length
                    arLoad_Document(j).Type = TypeF
                    arLoad_Document(j).ISNull = ISNull
                    arLoad_Document(j).Value = ValueVal
                    arLoad_Document(j).Row = 0
                    ' The existence flags start False here and are filled in for all entries after
                    ' the last pass.
                    arLoad_Document(j).PRExistInfoSchet = False
                    arLoad_Document(j).PRExistInfoInPart = False
                    arLoad_Document(j).PRExistInfoInPartBanks = False
                    arLoad_Document(j).PRExistInfoPS = False
                    arLoad_Document(j).PRExistInfoDogovor = False
                    arLoad_Document(j).PRExistInfoRazresh = False
                    arLoad_Document(j).PRExistInfoTransh = False
                    arLoad_Document(j).PRExistInfoZaim = False
                    arLoad_Document(j).PRExistInfoGraf_Plat = False
                    arLoad_Document(j).PRExistInfoGraf_Vozvr = False
                    ' LoadDoc records sTable on every entry, whatever NameTable says.
                    arLoad_Document(j).LoadDoc = sTable

                End If
            End If
        Next

        '------- stPRIM
        Dim strK As String = ""
        ' N_Row is a 1-based count of the filled rows of the bmTabSPR table. IsLastv holds the
        ' table row for which N_Row was last advanced.
        Dim N_Row As Integer = 0
        Dim IsLastv As Integer = 0
        Dim FlagCheck As Boolean = False
        Dim sVal As String = ""
        Dim sSum As String = ""
        ' NPRIM indexes the last note in arPRIM. arPRIM stays Nothing when the notes table is
        ' absent or has no filled rows.
        Dim NPRIM As Integer = -1
        Dim arPRIM() As stPRIM = Nothing
        Dim sK As String = ""
        Dim NListColumns As Object
        ' Row, Column and Columns are reused across passes. Row also indexes arLoad_Document in
        ' the final loop.
        Dim Row, Column, Columns As Integer

        'ПРИМЕЧАНИЯ
        For Each NList3 In WordDoc.Bookmarks
            ' Names are compared case-insensitively. The loop only finds the bookmark named
            ' bmTabPRIM, and nothing happens when it is absent.
            If NList3.NAME.ToString.Trim.ToUpper = "bmTabPRIM".ToUpper Then
                WordDoc.Bookmarks("bmTabPRIM").Select()
                With WordApp.Selection
                    ' The first table of the selection holds the notes. Row 1 is skipped and data
                    ' starts at row 2.
                    NListColumns = .Tables.Item(1)
                    For Row = 2 To NListColumns.Rows.Count
                        ' A row counts as filled if any cell has text after cleaning. The inner
                        ' loop stops at the first such cell.
                        FlagCheck = False
                        For Columns = 1 To NListColumns.Columns.Count
                            'Справочная информация
                            strK = DeleteSystemSymbol(NListColumns.Cell(Row, Columns).Range.Text)

                            If strK.Trim.Length > 0 Then
                                FlagCheck = True
                                Exit For
                            End If
                        Next
                        If FlagCheck Then
                            NPRIM = NPRIM + 1

                            ' Each filled note row keeps column 1 as its key and column 2 as the
                            ' note. Both are strings, and the key is later compared with
                            ' N_Row.ToString.
                            ReDim Preserve arPRIM(NPRIM)
                            '---------------------------
                            arPRIM(NPRIM).Row = DeleteSystemSymbol(NListColumns.Cell(Row, 1).Range.Text)
                            '----------------------------
                            arPRIM(NPRIM).Prim = DeleteSystemSymbol(NListColumns.Cell(Row, 2).Range.Text)

                        End If
                    Next
                End With
            End If
        Next

        'СПРАВОЧНАЯ ИНФОРМАЦИЯ ПО ПЕРВОНАЧАЛЬНОМУ ЗАПОЛНЕНИЮ
        'проверка номеров п/п в справке
        For Each NList3 In WordDoc.Bookmarks
            ' Numbering check of the bmTabSPR table. It runs before any row entries are built, so
            ' a bad number rejects the whole file.
            If NList3.NAME.ToString.Trim.ToUpper = "bmTabSPR".ToUpper Then
                WordDoc.Bookmarks("bmTabSPR").Select()
                With WordApp.Selection
                    NListColumns = .Tables.Item(1)
                    ' LastNPP holds the previous filled row's number, with 0 meaning no row
                    ' checked yet.
                    Dim LastNPP As Short = 0
                    ' Data rows start at row 4. Rows 1 to 3 are skipped in both passes over this
                    ' table.
                    For Row = 4 To NListColumns.Rows.Count
                        FlagCheck = False
                        ' Filled here means text in column 2 or later; the number in column 1 does
                        ' not count.
                        For Columns = 2 To NListColumns.Columns.Count
                            strK = DeleteSystemSymbol(NListColumns.Cell(Row, Columns).Range.Text)

                            If strK.Trim.Length > 0 Then
                                FlagCheck = True
                                Exit For
                            End If
                        Next
                        ' Empty rows after row 4 are simply skipped, but an empty row 4 aborts the
                        ' load.
                        If FlagCheck = False Then
                            If Row <> 4 Then
                                Continue For
                            End If
                            MsgError("Внимание! Отсутствует информация в первой строке в справке из файла " & FileName, "Сообщение об ошибке")
                            WriteError(sw, "Отсутствует информация в первой строке в справке из файла " & FileName)
                            WriteTab(sw)
                            WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана." & vbCrLf)
                            Exit Function
                        End If

                        ' Each filled row must have a number in column 1.
                        strK = DeleteSystemSymbol(NListColumns.Cell(Row, 1).Range.Text)

                        If strK.Trim.Length <= 0 Then
                            MsgError("Ошибка! Отстуствует № п/п записи в справке. Невозможно прочитать файл " & FileName, "Сообщение об ошибке")
                            WriteError(sw, "Отстуствует № п/п записи в справке из файла " & FileName)
                            WriteTab(sw)
                            WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана." & vbCrLf)
                            Exit Function
                        End If

                        ' Convert.ToInt16 throws for text that is not an integer or lies outside
                        ' -32768 to 32767. A throw and a value of 0 or less give the same error.
                        Try
                            If Convert.ToInt16(strK.Trim) <= 0 Then
                                MsgError("Ошибка! Некорректный № п/п записи в справке. Невозможно прочитать файл " & FileName, "Сообщение об ошибке")
                                WriteError(sw, "Некорректный № п/п записи в справке из файла " & FileName)
                                WriteTab(sw)
                                WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана." & vbCrLf)
                                Exit Function
                            End If
                        Catch ex As Exception
                            MsgError("Ошибка! Некорректный № п/п записи в справке. Невозможно прочитать файл " & FileName, "Сообщение об ошибке")
                            WriteError(sw, "Некорректный № п/п записи в справке из файла " & FileName)
                            WriteTab(sw)
                            WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана." & vbCrLf)
                            Exit Function
                        End Try

                        ' Numbers must strictly increase over the filled rows, but gaps are
                        ' allowed: 1, 2, 5 passes, while 1, 3, 3 or 2, 1 fails. The first row is
                        ' not compared because LastNPP is still 0.
                        If Convert.ToInt16(strK.Trim) <= LastNPP And LastNPP > 0 Then
                            MsgError("Ошибка! Некорректный № п/п записи в справке. Невозможно прочитать файл " & FileName, "Сообщение об ошибке")
                            WriteError(sw, "Некорректный № п/п записи в справке из файла " & FileName)
                            WriteTab(sw)
                            WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана." & vbCrLf)
                            Exit Function
                        End If

                        ' This repeats the conversion that already succeeded inside the Try, so
                        ' the same text gives the same number here.
                        LastNPP = Convert.ToInt16(strK.Trim)
                    Next
                End With
            End If
        Next

        ' Second walk of bmTabSPR. For each filled row it emits an entry for each mapped column,
        ' then the SPR_VAL_OPR bookmarks, then five fixed entries, all with the same Row.
        For Each NList3 In WordDoc.Bookmarks
            If NList3.NAME.ToString.Trim.ToUpper = "bmTabSPR".ToUpper Then
                WordDoc.Bookmarks("bmTabSPR").Select()
                With WordApp.Selection
                    NListColumns = .Tables.Item(1)
                    ' The check above guarantees that row 4 is filled, so it gets N_Row 1 without
                    ' advancing.
                    N_Row = 1
                    IsLastv = 4
                    For Row = 4 To NListColumns.Rows.Count
                        FlagCheck = False
                        For Columns = 2 To NListColumns.Columns.Count
                            'Справочная информация
                            strK = DeleteSystemSymbol(NListColumns.Cell(Row, Columns).Range.Text)

                            ' Besides marking the row, this is the only place where FlagInfo
                            ' becomes True.
                            If strK.Trim.Length > 0 Then
                                FlagCheck = True
                                FlagInfo = True
                                Exit For
                            End If
                        Next
                        If FlagCheck = True Then
                            ' The loop runs one step past the last table column. That extra step
                            ' takes the row's note from arPRIM instead of reading a cell.
                            For Column = 1 To NListColumns.Columns.Count + 1
                                If Column = NListColumns.Columns.Count + 1 Then
                                    strK = ""
                                    ' The first note whose key equals N_Row as text is used. A
                                    ' note keyed "3" therefore goes to the third filled row, not
                                    ' to the row whose number column reads 3.
                                    If arPRIM IsNot Nothing Then
                                        For Each nSTPrim In arPRIM
                                            If nSTPrim.Row = N_Row.ToString Then
                                                strK = nSTPrim.Prim
                                                Exit For
                                            End If
                                        Next
                                    End If
                                Else
                                    strK = DeleteSystemSymbol(NListColumns.Cell(Row, Column).Range.Text)
                                End If

                                ' At column 10, the cell two columns further on (column 12) is
                                ' read first. Its text decides below whether column 10 is stored
                                ' as N_DOG or N_PS.
                                If Column = 10 Then
                                    sK = DeleteSystemSymbol(NListColumns.Cell(Row, Column + 2).Range.Text)
                                End If

                                ' N_Row advances once for each filled row, at that row's first
                                ' column. Example: data in rows 4, 5 and 7 gives N_Row 1, 2 and 3,
                                ' and empty row 6 never reaches this point.
                                If IsLastv <> Row Then
                                    N_Row = N_Row + 1
                                    IsLastv = Row
                                End If

                                ' Columns without a Case, such as 3 and 11, leave Field empty and
                                ' produce no entry.
                                Field = ""
                                Table1 = "SPR_VAL_OPR"
                                ' The extra note step is column Count+1, so the note becomes PRIM
                                ' only when the table has 16 columns. With 17 columns, the cell of
                                ' column 17 is PRIM, and the note step (column 18) maps to
                                ' nothing.
                                Select Case Column
                                    Case 1
                                        Field = "NPP"
                                    Case 2
                                        Field = "N_UVED"
                                    Case 4
                                        Field = "D_UVED"
                                    Case 5
                                        Field = "D_SPR"
                                    Case 6
                                        Field = "DIRECTION"
                                    Case 7
                                        Field = "KODOP"
                                    Case 8
                                        Field = "VALP"
                                        ' sVal and sSum remember this row's columns 8 and 9, so
                                        ' that columns 13 and 14 can fall back to them.
                                        sVal = strK.Trim
                                    Case 9
                                        Field = "SUMP"
                                        sSum = strK
                                    Case 10
                                        ' When column 12 has text, the value is N_DOG in
                                        ' SPR_VAL_OPR; otherwise it is N_PS in table PS.
                                        If sK.Trim.Length > 0 Then
                                            Field = "N_DOG"
                                        Else
                                            Field = "N_PS"
                                            Table1 = "PS"
                                        End If
                                    Case 12
                                        Field = "D_DOG"
                                    Case 13
                                        Field = "VALK"
                                        ' An empty column 13 takes the trimmed column 8 value of
                                        ' the same row. Columns are handled in order, so column 8
                                        ' has already been read.
                                        If strK.Trim.Length = 0 Then 'устанавливаем УК
                                            strK = sVal
                                        End If
                                    Case 14
                                        Field = "SUMK"
                                        ' An empty column 14 likewise takes the untrimmed column 9
                                        ' value.
                                        If strK.Trim.Length = 0 Then
                                            strK = sSum
                                        End If
                                    Case 15
                                        Field = "D_AVANS"
                                    Case 16
                                        Field = "D_OZHID"
                                    Case 17
                                        Field = "PRIM"
                                End Select

                                'Определим тип параметра 
                                If Field.Trim.Length > 0 Then
                                    ' The lookup overwrites the Length and ISNull left over from
                                    ' the previous entry.
                                    TypeF = GetTypeCurItemFromDBTable(Field, Table1, Length, ISNull)
                                    ' N_PS is made nullable after the lookup, whatever the lookup
                                    ' returned.
                                    If Field = "N_PS" Then
                                        ISNull = "1"
                                    End If
                                    ' Same abort rule as in the first pass, with the message built
                                    ' from Field and Table1.
                                    If Length < 0 Then
                                        MsgError("Ошибка при разборе поля " & GetDescField(Field, Table1) & " из файла " & FileName & vbCrLf & TypeF, Text)
                                        WriteError(sw, "Ошибка при разборе поля " & GetDescField(Field, Table1) & " из файла " & FileName, TypeF)
                                        WriteTab(sw)
                                        WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                                        Exit Function
                                    End If

                                    j = j + 1
                                    ReDim Preserve arLoad_Document(j)

                                    ' NameField joins table and field with "__", e.g.
                                    ' "SPR_VAL_OPR__KODOP" or "PS__N_PS". This is the same form as
                                    ' a bookmark name without "gbm".
                                    arLoad_Document(j).NameField = Table1 & "__" & Field
                                    arLoad_Document(j).NameColumn = Field
                                    arLoad_Document(j).NameTable = Table1
                                    arLoad_Document(j).Length = Length
                                    arLoad_Document(j).Type = TypeF
                                    arLoad_Document(j).ISNull = ISNull
                                    arLoad_Document(j).Value = strK
                                    ' N_Row ties each entry to its filled row, which the later
                                    ' lookups by Row rely on.
                                    arLoad_Document(j).Row = N_Row
                                    arLoad_Document(j).PRExistInfoSchet = False
                                    arLoad_Document(j).PRExistInfoInPart = False
                                    arLoad_Document(j).PRExistInfoInPartBanks = False
                                    arLoad_Document(j).PRExistInfoPS = False
                                    arLoad_Document(j).PRExistInfoDogovor = False
                                    arLoad_Document(j).PRExistInfoRazresh = False
                                    arLoad_Document(j).PRExistInfoTransh = False
                                    arLoad_Document(j).PRExistInfoZaim = False
                                    arLoad_Document(j).PRExistInfoGraf_Plat = False
                                    arLoad_Document(j).PRExistInfoGraf_Vozvr = False
                                    arLoad_Document(j).LoadDoc = sTable

                                End If

                            Next Column

                            'заполняем информацией из Закладки (информация из СПРАВКИ)(другая таблица)
                            For Each NList In WordDoc.Bookmarks
                                ' The "gbm" bookmarks are read again for every filled row, so each
                                ' SPR_VAL_OPR bookmark value is repeated once per row with that
                                ' row's N_Row.
                                If NList.name.ToString.Trim.Substring(0, 3) = "gbm" Then
                                    ' Length is reset here, so a negative value left by an earlier
                                    ' lookup cannot trigger the abort for the fixed-type cases.
                                    Length = 0
                                    '
                                    'Определим тип параметра 
                                    If NList.name.ToString.Trim.IndexOf("__") <= 0 Then
                                        Table1 = sTable
                                        Field = NList.Name.ToString.Trim.Substring(3, NList.Name.ToString.Trim.Length - 3)
                                    Else
                                        Table1 = NList.Name.ToString.Trim.Substring(3, NList.Name.ToString.Trim.IndexOf("__") - 3)
                                        Field = NList.Name.ToString.Trim.Substring(NList.Name.ToString.Trim.IndexOf("__") + 2, NList.Name.ToString.Trim.Length - (NList.Name.ToString.Trim.IndexOf("__") + 2))
                                    End If

                                    ' Only SPR_VAL_OPR bookmarks are taken in this pass; the first
                                    ' pass handled the others.
                                    If Table1 = "SPR_VAL_OPR" Then

                                        WordDoc.Bookmarks(NList.name.ToString.Trim).Select()
                                        Dim txtsel As String
                                        txtsel = WordApp.Selection.Text
                                        Dim TmpS2 = DeleteSystemSymbol(txtsel)
                                        WordApp.Selection.Text = txtsel
                                        ' These fields get fixed types instead of a lookup and are
                                        ' stored under the table in sTable rather than
                                        ' SPR_VAL_OPR.
                                        Select Case Field
                                            Case "DOL_UPOLNOMR1"
                                                TypeF = "varchar"
                                                Length = 100
                                                ISNull = "1"
                                                Field = "DOL_UPOLNOMR1"
                                                Table1 = sTable
                                            Case "DOL_UPOLNOMR2"
                                                TypeF = "varchar"
                                                Length = 100
                                                ISNull = "1"
                                                Field = "DOL_UPOLNOMR2"
                                                Table1 = sTable
                                            Case "FIO_UPOLNOMR1"
                                                TypeF = "varchar"
                                                Length = 100
                                                ISNull = "1"
                                                Field = "FIO_UPOLNOMR1"
                                                Table1 = sTable
                                            Case "FIO_UPOLNOMR2"
                                                TypeF = "varchar"
                                                Length = 100
                                                ISNull = "1"
                                                Field = "FIO_UPOLNOMR2"
                                                Table1 = sTable
                                            Case "U_ISB_ID"
                                                TypeF = "varchar"
                                                Length = 40
                                                ISNull = "1"
                                                Field = "U_ISB_ID"
                                                Table1 = sTable

                                                ' A non-empty U_ISB_ID gets N_Row appended, so "ABC"
                                                ' on the second filled row becomes "ABC2". An empty
                                                ' value stays empty.
                                                If TmpS2.Trim.Length > 0 Then
                                                    TmpS2 = TmpS2 & N_Row
                                                End If
                                            Case Else
                                                TypeF = GetTypeCurItemFromDBTable(Field, Table1, Length, ISNull)
                                        End Select

                                        ' With the reset above, only the Case Else lookup can make
                                        ' Length negative here.
                                        If Length < 0 Then
                                            MsgError("Ошибка при разборе поля " & GetDescField(NList.Name, sTable) & " из файла " & FileName & vbCrLf & TypeF, Text)
                                            WriteError(sw, "Ошибка при разборе поля " & GetDescField(NList.Name, sTable) & " из файла " & FileName, TypeF)
                                            WriteTab(sw)
                                            WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                                            Exit Function
                                        End If

                                        j = j + 1
                                        ReDim Preserve arLoad_Document(j)

                                        ' As in the first pass, NameField is the bookmark name
                                        ' without "gbm", and Value is the cleaned bookmark text.
                                        arLoad_Document(j).NameField = NList.Name.ToString.Trim.Substring(3, NList.Name.ToString.Trim.Length - 3)
                                        arLoad_Document(j).NameColumn = Field
                                        arLoad_Document(j).NameTable = Table1
                                        arLoad_Document(j).Length = Length
                                        arLoad_Document(j).Type = TypeF
                                        arLoad_Document(j).ISNull = ISNull
                                        arLoad_Document(j).Value = TmpS2
                                        arLoad_Document(j).Row = N_Row
                                        arLoad_Document(j).PRExistInfoSchet = False
                                        arLoad_Document(j).PRExistInfoInPart = False
                                        arLoad_Document(j).PRExistInfoInPartBanks = False
                                        arLoad_Document(j).PRExistInfoPS = False
                                        arLoad_Document(j).PRExistInfoDogovor = False
                                        arLoad_Document(j).PRExistInfoRazresh = False
                                        arLoad_Document(j).PRExistInfoTransh = False
                                        arLoad_Document(j).PRExistInfoZaim = False
                                        arLoad_Document(j).PRExistInfoGraf_Plat = False
                                        arLoad_Document(j).PRExistInfoGraf_Vozvr = False
                                        arLoad_Document(j).LoadDoc = sTable

                                    End If
                                End If
                            Next

                            ' Five fixed entries close each filled row. VO_ID, SPR_ID, NPP and
                            ' PS_ID are int with length 20 and value "0"; PRIZ_138 is char of
                            ' length 1 with value "1".
                            Table1 = "SPR_VAL_OPR"

                            j = j + 1
                            ReDim Preserve arLoad_Document(j)

                            arLoad_Document(j).NameField = "VO_ID"
                            arLoad_Document(j).NameColumn = "VO_ID"
                            arLoad_Document(j).NameTable = Table1
                            arLoad_Document(j).Length = 20
                            arLoad_Document(j).Type = "int"
                            arLoad_Document(j).ISNull = 0
                            arLoad_Document(j).Value = "0"
                            arLoad_Document(j).Row = N_Row
                            arLoad_Document(j).PRExistInfoSchet = False
                            arLoad_Document(j).PRExistInfoInPart = False
                            arLoad_Document(j).PRExistInfoInPartBanks = False
                            arLoad_Document(j).PRExistInfoPS = False
                            arLoad_Document(j).PRExistInfoDogovor = False
                            arLoad_Document(j).PRExistInfoRazresh = False
                            arLoad_Document(j).PRExistInfoTransh = False
                            arLoad_Document(j).PRExistInfoZaim = False
                            arLoad_Document(j).PRExistInfoGraf_Plat = False
                            arLoad_Document(j).PRExistInfoGraf_Vozvr = False
                            arLoad_Document(j).LoadDoc = sTable

                            j = j + 1
                            ReDim Preserve arLoad_Document(j)

                            arLoad_Document(j).NameField = "SPR_ID"
                            arLoad_Document(j).NameColumn = "SPR_ID"
                            arLoad_Document(j).NameTable = Table1
                            arLoad_Document(j).Length = 20
                            arLoad_Document(j).Type = "int"
                            arLoad_Document(j).ISNull = 0
                            arLoad_Document(j).Value = "0"
                            arLoad_Document(j).Row = N_Row
                            arLoad_Document(j).PRExistInfoSchet = False
                            arLoad_Document(j).PRExistInfoInPart = False
                            arLoad_Document(j).PRExistInfoInPartBanks = False
                            arLoad_Document(j).PRExistInfoPS = False
                            arLoad_Document(j).PRExistInfoDogovor = False
                            arLoad_Document(j).PRExistInfoRazresh = False
                            arLoad_Document(j).PRExistInfoTransh = False
                            arLoad_Document(j).PRExistInfoZaim = False
                            arLoad_Document(j).PRExistInfoGraf_Plat = False
                            arLoad_Document(j).PRExistInfoGraf_Vozvr = False
                            arLoad_Document(j).LoadDoc = sTable

                            j = j + 1
                            ReDim Preserve arLoad_Document(j)

                            ' This NameField is the bare column name, while the column 1 cell
                            ' entry is keyed "SPR_VAL_OPR__NPP". Each filled row therefore has two
                            ' NPP entries under different keys.
                            arLoad_Document(j).NameField = "NPP"
                            arLoad_Document(j).NameColumn = "NPP"
                            arLoad_Document(j).NameTable = Table1
                            arLoad_Document(j).Length = 20
                            arLoad_Document(j).Type = "int"
                            arLoad_Document(j).ISNull = 0
                            arLoad_Document(j).Value = "0"
                            arLoad_Document(j).Row = N_Row
                            arLoad_Document(j).PRExistInfoSchet = False
                            arLoad_Document(j).PRExistInfoInPart = False
                            arLoad_Document(j).PRExistInfoInPartBanks = False
                            arLoad_Document(j).PRExistInfoPS = False
                            arLoad_Document(j).PRExistInfoDogovor = False
                            arLoad_Document(j).PRExistInfoRazresh = False
                            arLoad_Document(j).PRExistInfoTransh = False
                            arLoad_Document(j).PRExistInfoZaim = False
                            arLoad_Document(j).PRExistInfoGraf_Plat = False
                            arLoad_Document(j).PRExistInfoGraf_Vozvr = False
                            arLoad_Document(j).LoadDoc = sTable

                            j = j + 1
                            ReDim Preserve arLoad_Document(j)

                            arLoad_Document(j).NameField = "PS_ID"
                            arLoad_Document(j).NameColumn = "PS_ID"
                            arLoad_Document(j).NameTable = Table1
                            arLoad_Document(j).Length = 20
                            arLoad_Document(j).Type = "int"
                            arLoad_Document(j).ISNull = 0
                            arLoad_Document(j).Value = "0"
                            arLoad_Document(j).Row = N_Row
                            arLoad_Document(j).PRExistInfoSchet = False
                            arLoad_Document(j).PRExistInfoInPart = False
                            arLoad_Document(j).PRExistInfoInPartBanks = False
                            arLoad_Document(j).PRExistInfoPS = False
                            arLoad_Document(j).PRExistInfoDogovor = False
                            arLoad_Document(j).PRExistInfoRazresh = False
                            arLoad_Document(j).PRExistInfoTransh = False
                            arLoad_Document(j).PRExistInfoZaim = False
                            arLoad_Document(j).PRExistInfoGraf_Plat = False
                            arLoad_Document(j).PRExistInfoGraf_Vozvr = False
                            arLoad_Document(j).LoadDoc = sTable

                            j = j + 1
                            ReDim Preserve arLoad_Document(j)

                            ' Of the five fixed entries, only PRIZ_138 uses the "table__field"
                            ' form for NameField.
                            arLoad_Document(j).NameField = Table1 & "__PRIZ_138"
                            arLoad_Document(j).NameColumn = "PRIZ_138"
                            arLoad_Document(j).NameTable = Table1
                            arLoad_Document(j).Length = 1
                            arLoad_Document(j).Type = "char"
                            arLoad_Document(j).ISNull = 0
                            arLoad_Document(j).Value = "1"
                            arLoad_Document(j).Row = N_Row
                            arLoad_Document(j).PRExistInfoSchet = False
                            arLoad_Document(j).PRExistInfoInPart = False
                            arLoad_Document(j).PRExistInfoInPartBanks = False
                            arLoad_Document(j).PRExistInfoPS = False
                            arLoad_Document(j).PRExistInfoDogovor = False
                            arLoad_Document(j).PRExistInfoRazresh = False
                            arLoad_Document(j).PRExistInfoTransh = False
                            arLoad_Document(j).PRExistInfoZaim = False
                            arLoad_Document(j).PRExistInfoGraf_Plat = False
                            arLoad_Document(j).PRExistInfoGraf_Vozvr = False
                            arLoad_Document(j).LoadDoc = sTable

                        End If

                    Next
                End With

            End If

        Next

        ' FlagInfo still False means the bmTabSPR table was absent or had no rows from row 4 on.
        ' The result stays False, and the entries built so far are left in the array.
        If FlagInfo = False Then
            'вывод сообщения о некорректном файле
            MsgError("Ошибка! Невозможно прочитать файл " & FileName, "Сообщение об ошибке")
            WriteError(sw, "Отстуствуют данные в справке из файла " & FileName)
            WriteTab(sw)
            WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана." & vbCrLf)
        Else
            'обновляем поля PRExistInfoSchet и тд
            For Row = 0 To j
                ' Copies the existence flags onto every entry, including those from the first
                ' pass. In this function only PRExistInfoSchet can end up True.
                arLoad_Document(Row).PRExistInfoSchet = PRExistInfoSCHET
                arLoad_Document(Row).PRExistInfoInPart = PRExistInfoInPart
                arLoad_Document(Row).PRExistInfoInPartBanks = PRExistInfoInPartBanks
                arLoad_Document(Row).PRExistInfoPS = PRExistInfoPS
                arLoad_Document(Row).PRExistInfoDogovor = PRExistInfoDogovor
                arLoad_Document(Row).PRExistInfoRazresh = PRExistInfoRazresh
                arLoad_Document(Row).PRExistInfoTransh = PRExistInfoTransh
                arLoad_Document(Row).PRExistInfoZaim = PRExistInfoZaim
                arLoad_Document(Row).PRExistInfoGraf_Plat = PRExistInfoGraf_Plat
                arLoad_Document(Row).PRExistInfoGraf_Vozvr = PRExistInfoGraf_Vozvr
            Next Row

            ' Success is reported only after the flags have been copied onto all entries.
            FillArrayFieldsSPR_VAL_OPR_138I_3865U_DopCheck = True
        End If
    End Function


End Class
