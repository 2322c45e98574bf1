' Reads a Word document through late-bound automation into a flat array of field descriptors, one
' for each value to load. Each descriptor carries a target table, column, database type, length,
' nullability, value and row number. The method first takes the document variables as row-0
' fields, then reads a purposes table keyed by row number, then walks the rows of the main
' bookmarked table. For each main-table row it emits one descriptor per cell, per-row copies of
' SPR_CONFIRM-prefixed variables and fixed key fields. The purposes table must be read first
' because each main row looks up its purpose text by the running row counter. Any column lookup or
' sum-parsing failure is shown with MsgError and logged to sw, and the method then returns False
' with the array only partly built.
Partial Public Class FrmLoadWord
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds arLoad_Document from scratch and returns True only after every section has been
    ''' read; an early exit leaves the result False and the array holding whatever entries were
    ''' added before the failure. sTable is both the table for unprefixed variables and main-grid
    ''' columns and the LoadDoc value stamped on every entry.
    ''' </summary>
    Private Function FillArrayFieldsSPR_CONFIRM_138I(ByVal WordApp As Object, ByVal WordDoc As Object, ByVal FileName As String, ByRef arLoad_Document() As strLoad_Document, ByVal sTable As String) As Boolean
        Dim C_SCHET As String = ""
        Dim C_SCHET_COLUMN_TYPE As String = ""
        Dim N_SCHET As String = ""
        Dim N_SCHET_COLUMN_LENGTH As Integer = 0
        Dim N_SCHET_COLUMN_ISNULL As String = ""
        Dim DocVar As Object
        ' i is the index of the last filled entry, with -1 meaning none yet, so each append is i
        ' += 1 followed by ReDim Preserve to size i.
        Dim i As Integer = -1
        Dim Bookm As Object
        ' Document-wide flags that are copied onto every entry at the end; only the PS flag is
        ' ever set to True here, when some variable carries the PS prefix.
        Dim mPRExistInfoSchet As Boolean = False
        Dim mPRExistInfoPS As Boolean = False
        Dim mPRExistInfoInPart As Boolean = False
        Dim mPRExistInfoInPartBanks As Boolean = False
        Dim mPRExistInfoDogovor As Boolean = False
        Dim mPRExistInfoRazresh As Boolean = False
        Dim mPRExistInfoTransh As Boolean = False
        Dim mPRExistInfoZaim As Boolean = False
        Dim mPRExistInfoGraf_Plat As Boolean = False
        Dim mPRExistInfoGraf_Vozvr As Boolean = False

        ' Set up front so that each Exit Function on error returns False.
        FillArrayFieldsSPR_CONFIRM_138I = False

        ' Leaves one default element at index 0, which the first append overwrites; if nothing is
        ' appended, the caller still gets a one-element array and a True result.
        ReDim arLoad_Document(0)

        i = -1
        'BEGIN: ОБЩАЯ ЧАСТЬ (информация по счету, подписанту...)
        For Each DocVar In WordDoc.Variables
            ' A name with no "__" (IndexOf -1) or one that starts with "__" (IndexOf 0) is treated
            ' as a bare column of sTable. Otherwise the text before the first "__" is the table
            ' and the rest is the column, e.g. "ABC__XYZ" gives table ABC and column XYZ.
            If DocVar.name.ToString.Trim.IndexOf("__") <= 0 Then
                C_SCHET = sTable 'сведения о счете документа
                N_SCHET = DocVar.Name.ToString.Trim
            Else
                C_SCHET = DocVar.Name.ToString.Trim.Substring(0, DocVar.Name.ToString.Trim.IndexOf("__"))
                ' The length argument is the total length minus the start index, i.e. everything
                ' after the separator.
                N_SCHET = DocVar.Name.ToString.Trim.Substring(DocVar.Name.ToString.Trim.IndexOf("__") + 2, DocVar.Name.ToString.Trim.Length - (DocVar.Name.ToString.Trim.IndexOf("__") + 2))
            End If
            ' Variables prefixed SPR_CONFIRM are held back and emitted once per table row further
            ' down; SYSTEM-prefixed ones are not loaded at all.
            If C_SCHET <> "SPR_CONFIRM" And C_SCHET <> "SYSTEM" Then
                If C_SCHET = "PS" Then
                    mPRExistInfoPS = True
                End If
                ' TELEX is mapped to RESIDENTS.TELEX as a non-null varchar of length 40 with no
                ' database lookup, whatever prefix the variable had; the PS check above still runs
                ' first.
                If N_SCHET = "TELEX" Then
                    C_SCHET_COLUMN_TYPE = "varchar" : N_SCHET_COLUMN_LENGTH = 40 : N_SCHET_COLUMN_ISNULL = "0" : N_SCHET = "TELEX" : C_SCHET = "RESIDENTS"
                Else
                    ' The lookup returns the column type and fills length and nullability through
                    ' ByRef arguments. A negative length marks a failed lookup, and the returned
                    ' text is then used as the error detail.
                    C_SCHET_COLUMN_TYPE = GetTypeCurItemFromDBTable(N_SCHET, C_SCHET, N_SCHET_COLUMN_LENGTH, N_SCHET_COLUMN_ISNULL)
                End If

                ' The whole load stops at the first unresolved field: a message box is shown and
                ' the same text plus an abort line is written to sw.
                If N_SCHET_COLUMN_LENGTH < 0 Then 'error type 
                    MsgError("Ошибка при разборе поля " & GetDescField(DocVar.Name, sTable) & " из файла " & FileName & Chr(13) & Chr(10) & C_SCHET_COLUMN_TYPE, Me.Text)
                    WriteError(sw, "Ошибка при разборе поля " & GetDescField(DocVar.Name, sTable) & " из файла " & FileName, C_SCHET_COLUMN_TYPE)
                    WriteTab(sw) : WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                    Exit Function
                End If
                i += 1
                ReDim Preserve arLoad_Document(i)

                ' NameField keeps the variable name as written, prefix included, while NameTable
                ' and NameColumn hold the resolved pair. Row 0 marks document-level values; table
                ' rows are numbered from 1.
                arLoad_Document(i).NameField = DocVar.name.ToString
                arLoad_Document(i).NameColumn = N_SCHET
                arLoad_Document(i).NameTable = C_SCHET
                arLoad_Document(i).Length = N_SCHET_COLUMN_LENGTH
                arLoad_Document(i).Type = C_SCHET_COLUMN_TYPE
                arLoad_Document(i).ISNull = N_SCHET_COLUMN_ISNULL
                arLoad_Document(i).Value = DocVar.value.ToString
                arLoad_Document(i).Row = 0

                ' These are reset on each append and later overwritten by the final loop with the
                ' document-wide flag values.
                arLoad_Document(i).PRExistInfoSchet = False
                arLoad_Document(i).PRExistInfoInPart = False
                arLoad_Document(i).PRExistInfoInPartBanks = False
                arLoad_Document(i).PRExistInfoPS = False
                arLoad_Document(i).PRExistInfoDogovor = False
                arLoad_Document(i).PRExistInfoRazresh = False
                arLoad_Document(i).PRExistInfoTransh = False
                arLoad_Document(i).PRExistInfoZaim = False
                arLoad_Document(i).PRExistInfoGraf_Plat = False
                arLoad_Document(i).PRExistInfoGraf_Vozvr = False

                arLoad_Document(i).LoadDoc = sTable
            End If
        Next 'DocVar in WordDoc.Variables
        'END: ОБЩАЯ ЧАСТЬ (информация по счету, подписанту...)

        Dim mc_old As Integer = 0
        ' mc_old counts the non-blank rows of the main table and becomes each entry's Row. ir
        ' remembers which table row last raised mc_old, so the counter rises once per row even
        ' though the inner loop visits several columns.
        Dim ir As Integer = 0
        Dim find As Boolean = False
        Dim fCurrValue As String = ""
        Dim VAL As String = ""
        Dim SUMV As String = ""
        ' A running total of SUMK over all rows, later written as a per-row DOP_INFO entry.
        Dim mSUMK_Total As Decimal = 0
        'BEGIN: ЧАСТЬ ТАБЛИЦА В ЗАЯВКЕ
        Dim dr, dc As Integer
        Dim tc As Integer

        ' nPR is the last used index in mPR, -1 while it is empty. mPR stays Nothing if no purpose
        ' rows are found, and the lookup further down checks for that.
        Dim nPR As Integer = -1
        Dim mPR() As stPRIM = Nothing
        ' Scanning the bookmark names only detects whether the bookmark exists, comparing without
        ' regard to case. The table is then reached by selecting the bookmark and taking the first
        ' table in the Word selection, so the bookmark must cover that table.
        For Each Bookm In WordDoc.Bookmarks
            'заявка общая
            If Bookm.NAME.ToString.Trim.ToUpper = "bmTabPRIM".ToUpper Then
                'Purposes/Цели
                WordDoc.Bookmarks("bmTabPRIM").Select()
                With WordApp.Selection.Tables.Item(1)
                    ' Row 1 is skipped. A row counts only if some cell still has text after
                    ' DeleteSystemSymbol, so fully blank rows add nothing.
                    For dr = 2 To .Rows.Count
                        find = False
                        For dc = 1 To .Columns.Count
                            fCurrValue = DeleteSystemSymbol(.Cell(dr, dc).Range.Text, False)
                            If fCurrValue.Trim.Length > 0 Then
                                find = True : Exit For
                            End If
                        Next dc
                        If find = True Then
                            nPR = nPR + 1
                            ReDim Preserve mPR(nPR)
                            ' Column 1 is stored as text and later compared with the main table's
                            ' row counter as a string, so it must hold the bare number; e.g. "2"
                            ' attaches column 2's text to the second non-blank row.
                            mPR(nPR).Row = DeleteSystemSymbol(.Cell(dr, 1).Range.Text, False)
                            mPR(nPR).Prim = DeleteSystemSymbol(.Cell(dr, 2).Range.Text, False)
                        End If
                    Next dr
                End With
            End If
        Next Bookm
        'END: ЧАСТЬ ТАБЛИЦА В ЗАЯВКЕ


        'BEGIN: ЧАСТЬ ТАБЛИЦА В SPR_CONFIRM
        For Each Bookm In WordDoc.Bookmarks
            ' Uses the same existence check and bookmark selection as the purposes table.
            If Bookm.NAME.ToString.Trim.ToUpper = "bmTabSPR_CONFIRM".ToUpper Then
                'SPR_CONFIRM
                WordDoc.Bookmarks("bmTabSPR_CONFIRM").Select()
                With WordApp.Selection.Tables.Item(1)
                    ' The counter restarts here, so the rows numbered by mc_old are this table's
                    ' non-blank rows counted from 1.
                    mc_old = 0 : ir = 0
                    ' Rows 1 to 4 are not read and data starts at row 5; blank rows are skipped
                    ' without using up a row number.
                    For dr = 5 To .Rows.Count
                        find = False
                        For dc = 1 To .Columns.Count
                            fCurrValue = DeleteSystemSymbol(.Cell(dr, dc).Range.Text, False)
                            If fCurrValue.Trim.Length > 0 Then
                                find = True : Exit For
                            End If
                        Next dc
                        If find = True Then
                            ' One pass beyond the last column adds a virtual cell holding this
                            ' row's purpose text from mPR. If several purpose rows carry the same
                            ' number the last one wins; if none match, the value is empty.
                            For tc = 1 To .Columns.Count + 1
                                If tc = .Columns.Count + 1 Then
                                    fCurrValue = ""
                                    If Not (mPR Is Nothing) Then
                                        For Each stmpPR As stPRIM In mPR
                                            If stmpPR.Row = mc_old.ToString Then
                                                fCurrValue = stmpPR.Prim
                                            End If
                                        Next
                                    End If
                                Else
                                    fCurrValue = DeleteSystemSymbol(.Cell(dr, tc).Range.Text, False)
                                End If
                                ' Only the first column of a row passes this test, so mc_old
                                ' already holds this row's number by the time the virtual cell
                                ' looks it up.
                                If ir <> dr Then mc_old = mc_old + 1 : ir = dr
                                N_SCHET = ""
                                ' Maps the column position to a column name of sTable. With an
                                ' 11-column table the virtual cell lands on case 12, so the
                                ' purpose text is stored as PRIM_VBK; positions past 12 leave
                                ' N_SCHET empty.
                                Select Case tc
                                    Case 1
                                        N_SCHET = "NPP"
                                    Case 2
                                        N_SCHET = "N_GTD"
                                    Case 3
                                        N_SCHET = "D_DOC"
                                    Case 4
                                        N_SCHET = "KODD"
                                    Case 5
                                        ' VAL and SUMV keep this row's columns 5 and 6, which are
                                        ' read before columns 7 and 8 of the same row.
                                        N_SCHET = "VALP" : VAL = fCurrValue
                                    Case 6
                                        N_SCHET = "SUMP" : SUMV = fCurrValue
                                    Case 7
                                        N_SCHET = "VALK"
                                        ' A blank column 7 or 8 falls back to column 5 or 6 of the
                                        ' same row; e.g. VALP "ABC", SUMP "100,00" with empty VALK
                                        ' and SUMK give VALK "ABC" and SUMK "100,00".
                                        If fCurrValue.TrimStart.Length = 0 Then
                                            fCurrValue = VAL
                                        End If
                                    Case 8
                                        N_SCHET = "SUMK"
                                        If fCurrValue.Trim.Length = 0 Then
                                            fCurrValue = SUMV
                                        End If
                                    Case 9
                                        N_SCHET = "PRIZ_POST"
                                    Case 10
                                        N_SCHET = "D_OZHID"
                                    Case 11
                                        N_SCHET = "KODS"
                                    Case 12
                                        N_SCHET = "PRIM_VBK"

                                End Select
                                ' Adds up every non-blank SUMK, including values copied from SUMP.
                                ' FormatSumAfterWord and ChangeDecimalSymbol prepare the text for
                                ' CDec, which parses with the current culture; e.g. 100.00 and
                                ' 250.50 on two rows give 350.50. Text that CDec cannot convert
                                ' shows the exception message and stops the load.
                                If N_SCHET = "SUMK" And fCurrValue.Trim.Length > 0 Then
                                    Try
                                        mSUMK_Total = mSUMK_Total + CDec(ChangeDecimalSymbol(FormatSumAfterWord(fCurrValue)))
                                    Catch ex As System.Exception
                                        MsgError("Ошибка при разборе поля " & GetDescField(N_SCHET, sTable) & " из файла " & FileName & Chr(13) & Chr(10) & ex.Message, Me.Text)
                                        WriteError(sw, "Ошибка при разборе поля " & GetDescField(N_SCHET, sTable) & " из файла " & FileName, ex.Message)
                                        WriteTab(sw) : WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                                        Exit Function
                                    End Try
                                End If
                                ' Every grid cell is typed against sTable and named
                                ' "sTable__column", unlike the document variables, whose NameField
                                ' keeps the name as written.
                                C_SCHET = sTable
                                C_SCHET_COLUMN_TYPE = GetTypeCurItemFromDBTable(N_SCHET, C_SCHET, N_SCHET_COLUMN_LENGTH, N_SCHET_COLUMN_ISNULL)
                                ' A failed lookup for a grid column aborts the load in the same
                                ' way as for a document variable.
                                If N_SCHET_COLUMN_LENGTH < 0 Then 'error type 
                                    MsgError("Ошибка при разборе поля " & GetDescField(N_SCHET, C_SCHET) & " из файла " & FileName & Chr(13) & Chr(10) & C_SCHET_COLUMN_TYPE, Me.Text)
                                    WriteError(sw, "Ошибка при разборе поля " & GetDescField(N_SCHET, C_SCHET) & " из файла " & FileName, C_SCHET_COLUMN_TYPE)
                                    WriteTab(sw) : WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                                    Exit Function
                                End If

                                i += 1
                                ReDim Preserve arLoad_Document(i)

                                arLoad_Document(i).NameField = C_SCHET & "__" & N_SCHET
                                arLoad_Document(i).NameColumn = N_SCHET
                                arLoad_Document(i).NameTable = C_SCHET
                                arLoad_Document(i).Length = N_SCHET_COLUMN_LENGTH
                                arLoad_Document(i).Type = C_SCHET_COLUMN_TYPE
                                arLoad_Document(i).ISNull = N_SCHET_COLUMN_ISNULL
                                arLoad_Document(i).Value = fCurrValue
                                ' Row ties the cell to its non-blank row number, so the values of
                                ' one table row can be grouped together.
                                arLoad_Document(i).Row = mc_old

                                arLoad_Document(i).PRExistInfoSchet = False
                                arLoad_Document(i).PRExistInfoInPart = False
                                arLoad_Document(i).PRExistInfoInPartBanks = False
                                arLoad_Document(i).PRExistInfoPS = False
                                arLoad_Document(i).PRExistInfoDogovor = False
                                arLoad_Document(i).PRExistInfoRazresh = False
                                arLoad_Document(i).PRExistInfoTransh = False
                                arLoad_Document(i).PRExistInfoZaim = False
                                arLoad_Document(i).PRExistInfoGraf_Plat = False
                                arLoad_Document(i).PRExistInfoGraf_Vozvr = False

                                arLoad_Document(i).LoadDoc = sTable
                            Next

                            'ДОП.ПОЛЯ ДЛЯ ТАБЛИЦ
                            For Each DocVar In WordDoc.Variables 'получим значение №Подтверждения Тех.Режима
                                N_SCHET_COLUMN_LENGTH = 0
                                If DocVar.name.ToString.Trim.IndexOf("__") <= 0 Then
                                    C_SCHET = sTable 'сведения о счете документа
                                    N_SCHET = DocVar.Name.ToString.Trim
                                Else
                                    C_SCHET = DocVar.Name.ToString.Trim.Substring(0, DocVar.Name.ToString.Trim.IndexOf("__"))
                                    N_SCHET = DocVar.Name.ToString.Trim.Substring(DocVar.Name.ToString.Trim.IndexOf("__") + 2, DocVar.Name.ToString.Trim.Length - (DocVar.Name.ToString.Trim.IndexOf("__") + 2))
                                End If

                                ' The five names below get fixed varchar metadata and move to
                                ' sTable without a lookup. Any other SPR_CONFIRM column is looked
                                ' up in the SPR_CONFIRM table, since that prefix is still held in
                                ' C_SCHET.
                                If C_SCHET = "SPR_CONFIRM" Then
                                    Dim strU_ISB_ID As String = ""

                                    strU_ISB_ID = DocVar.value.ToString
                                    Select Case N_SCHET
                                        Case "DOL_UPOLNOMR1"
                                            C_SCHET_COLUMN_TYPE = "varchar" : N_SCHET_COLUMN_LENGTH = 100 : N_SCHET_COLUMN_ISNULL = "1" : N_SCHET = "DOL_UPOLNOMR1" : C_SCHET = sTable
                                        Case "DOL_UPOLNOMR2"
                                            C_SCHET_COLUMN_TYPE = "varchar" : N_SCHET_COLUMN_LENGTH = 100 : N_SCHET_COLUMN_ISNULL = "1" : N_SCHET = "DOL_UPOLNOMR2" : C_SCHET = sTable
                                        Case "FIO_UPOLNOMR1"
                                            C_SCHET_COLUMN_TYPE = "varchar" : N_SCHET_COLUMN_LENGTH = 100 : N_SCHET_COLUMN_ISNULL = "1" : N_SCHET = "FIO_UPOLNOMR1" : C_SCHET = sTable
                                        Case "FIO_UPOLNOMR2"
                                            C_SCHET_COLUMN_TYPE = "varchar" : N_SCHET_COLUMN_LENGTH = 100 : N_SCHET_COLUMN_ISNULL = "1" : N_SCHET = "FIO_UPOLNOMR2" : C_SCHET = sTable
                                        Case "U_ISB_ID"
                                            C_SCHET_COLUMN_TYPE = "varchar" : N_SCHET_COLUMN_LENGTH = 40 : N_SCHET_COLUMN_ISNULL = "1" : N_SCHET = "U_ISB_ID" : C_SCHET = sTable
                                            ' A non-empty U_ISB_ID gets the row number appended so
                                            ' that each row's value differs; e.g. "AB" on row 3
                                            ' becomes "AB3". An empty value stays empty.
                                            If strU_ISB_ID.Trim.Length > 0 Then strU_ISB_ID = strU_ISB_ID & mc_old
                                        Case Else
                                            C_SCHET_COLUMN_TYPE = GetTypeCurItemFromDBTable(N_SCHET, C_SCHET, N_SCHET_COLUMN_LENGTH, N_SCHET_COLUMN_ISNULL)
                                    End Select
                                    If N_SCHET_COLUMN_LENGTH < 0 Then 'error type 
                                        MsgError("Ошибка при разборе поля " & GetDescField(DocVar.Name, sTable) & " из файла " & FileName & Chr(13) & Chr(10) & C_SCHET_COLUMN_TYPE, Me.Text)
                                        WriteError(sw, "Ошибка при разборе поля " & GetDescField(DocVar.Name, sTable) & " из файла " & FileName, C_SCHET_COLUMN_TYPE)
                                        WriteTab(sw) : WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                                        Exit Function
                                    End If

                                    i += 1
                                    ReDim Preserve arLoad_Document(i)

                                    arLoad_Document(i).NameField = DocVar.name.ToString
                                    arLoad_Document(i).NameColumn = N_SCHET
                                    arLoad_Document(i).NameTable = C_SCHET
                                    arLoad_Document(i).Length = N_SCHET_COLUMN_LENGTH
                                    arLoad_Document(i).Type = C_SCHET_COLUMN_TYPE
                                    arLoad_Document(i).ISNull = N_SCHET_COLUMN_ISNULL
                                    ' Holds the variable's value, with the row suffix already
                                    ' applied for U_ISB_ID.
                                    arLoad_Document(i).Value = strU_ISB_ID
                                    arLoad_Document(i).Row = mc_old

                                    arLoad_Document(i).PRExistInfoSchet = False
                                    arLoad_Document(i).PRExistInfoInPart = False
                                    arLoad_Document(i).PRExistInfoInPartBanks = False
                                    arLoad_Document(i).PRExistInfoPS = False
                                    arLoad_Document(i).PRExistInfoDogovor = False
                                    arLoad_Document(i).PRExistInfoRazresh = False
                                    arLoad_Document(i).PRExistInfoTransh = False
                                    arLoad_Document(i).PRExistInfoZaim = False
                                    arLoad_Document(i).PRExistInfoGraf_Plat = False
                                    arLoad_Document(i).PRExistInfoGraf_Vozvr = False

                                    arLoad_Document(i).LoadDoc = sTable
                                End If
                            Next
                            ' Four fixed SPR_CONFIRM entries follow for each row: PD_ID, SPR_ID
                            ' and NPP as int 0, then PRIZ_138 as char "1". NPP therefore appears
                            ' twice per row, once from column 1 under sTable and once here.
                            i += 1
                            C_SCHET = "SPR_CONFIRM"
                            ReDim Preserve arLoad_Document(i)

                            ' Unlike PRIZ_138 below, the NameFields of these three entries carry
                            ' no table prefix.
                            arLoad_Document(i).NameField = "PD_ID"
                            arLoad_Document(i).NameColumn = "PD_ID"
                            arLoad_Document(i).NameTable = C_SCHET
                            arLoad_Document(i).Length = 20
                            arLoad_Document(i).Type = "int"
                            arLoad_Document(i).ISNull = 0
                            arLoad_Document(i).Value = "0"
                            arLoad_Document(i).Row = mc_old

                            arLoad_Document(i).PRExistInfoSchet = False
                            arLoad_Document(i).PRExistInfoInPart = False
                            arLoad_Document(i).PRExistInfoInPartBanks = False
                            arLoad_Document(i).PRExistInfoPS = False
                            arLoad_Document(i).PRExistInfoDogovor = False
                            arLoad_Document(i).PRExistInfoRazresh = False
                            arLoad_Document(i).PRExistInfoTransh = False
                            arLoad_Document(i).PRExistInfoZaim = False
                            arLoad_Document(i).PRExistInfoGraf_Plat = False
                            arLoad_Document(i).PRExistInfoGraf_Vozvr = False

                            arLoad_Document(i).LoadDoc = sTable
                            i += 1
                            ReDim Preserve arLoad_Document(i)

                            arLoad_Document(i).NameField = "SPR_ID"
                            arLoad_Document(i).NameColumn = "SPR_ID"
                            arLoad_Document(i).NameTable = C_SCHET
                            arLoad_Document(i).Length = 20
                            arLoad_Document(i).Type = "int"
                            arLoad_Document(i).ISNull = 0
                            arLoad_Document(i).Value = "0"
                            arLoad_Document(i).Row = mc_old

                            arLoad_Document(i).PRExistInfoSchet = False
                            arLoad_Document(i).PRExistInfoInPart = False
                            arLoad_Document(i).PRExistInfoInPartBanks = False
                            arLoad_Document(i).PRExistInfoPS = False
                            arLoad_Document(i).PRExistInfoDogovor = False
                            arLoad_Document(i).PRExistInfoRazresh = False
                            arLoad_Document(i).PRExistInfoTransh = False
                            arLoad_Document(i).PRExistInfoZaim = False
                            arLoad_Document(i).PRExistInfoGraf_Plat = False
                            arLoad_Document(i).PRExistInfoGraf_Vozvr = False

                            arLoad_Document(i).LoadDoc = sTable
                            i += 1
                            ReDim Preserve arLoad_Document(i)

                            arLoad_Document(i).NameField = "NPP"
                            arLoad_Document(i).NameColumn = "NPP"
                            arLoad_Document(i).NameTable = C_SCHET
                            arLoad_Document(i).Length = 20
                            arLoad_Document(i).Type = "int"
                            arLoad_Document(i).ISNull = 0
                            arLoad_Document(i).Value = "0"
                            arLoad_Document(i).Row = mc_old

                            arLoad_Document(i).PRExistInfoSchet = False
                            arLoad_Document(i).PRExistInfoInPart = False
                            arLoad_Document(i).PRExistInfoInPartBanks = False
                            arLoad_Document(i).PRExistInfoPS = False
                            arLoad_Document(i).PRExistInfoDogovor = False
                            arLoad_Document(i).PRExistInfoRazresh = False
                            arLoad_Document(i).PRExistInfoTransh = False
                            arLoad_Document(i).PRExistInfoZaim = False
                            arLoad_Document(i).PRExistInfoGraf_Plat = False
                            arLoad_Document(i).PRExistInfoGraf_Vozvr = False

                            arLoad_Document(i).LoadDoc = sTable
                            i += 1
                            ReDim Preserve arLoad_Document(i)

                            ' This NameField carries the SPR_CONFIRM__ prefix, in the same form as
                            ' the grid cells' names.
                            arLoad_Document(i).NameField = C_SCHET & "__" & "PRIZ_138"
                            arLoad_Document(i).NameColumn = "PRIZ_138"
                            arLoad_Document(i).NameTable = C_SCHET
                            arLoad_Document(i).Length = 1
                            arLoad_Document(i).Type = "char"
                            arLoad_Document(i).ISNull = 0
                            arLoad_Document(i).Value = "1"
                            arLoad_Document(i).Row = mc_old

                            arLoad_Document(i).PRExistInfoSchet = False
                            arLoad_Document(i).PRExistInfoInPart = False
                            arLoad_Document(i).PRExistInfoInPartBanks = False
                            arLoad_Document(i).PRExistInfoPS = False
                            arLoad_Document(i).PRExistInfoDogovor = False
                            arLoad_Document(i).PRExistInfoRazresh = False
                            arLoad_Document(i).PRExistInfoTransh = False
                            arLoad_Document(i).PRExistInfoZaim = False
                            arLoad_Document(i).PRExistInfoGraf_Plat = False
                            arLoad_Document(i).PRExistInfoGraf_Vozvr = False

                            arLoad_Document(i).LoadDoc = sTable
                        End If
                    Next dr
                End With
            End If
        Next Bookm
        'END: ЧАСТЬ ТАБЛИЦА В SPR_CONFIRM

        For dr = 1 To mc_old
            ' Runs once per non-blank row and, when the grand total is above zero, adds a DOP_INFO
            ' entry holding that same total for each row. For example, 3 rows totalling 350.50
            ' give three entries with Row 1 to 3, each valued 350.50. A zero or negative total
            ' adds nothing.
            If mSUMK_Total > 0 Then
                i += 1
                ReDim Preserve arLoad_Document(i)

                arLoad_Document(i).NameField = "SPR_CONFIRM__TOTAL_SUMK"
                arLoad_Document(i).NameColumn = "SPR_CONFIRM__TOTAL_SUMK"
                arLoad_Document(i).NameTable = "DOP_INFO"
                arLoad_Document(i).Length = 20
                arLoad_Document(i).Type = "decimal"
                arLoad_Document(i).ISNull = 0
                ' Decimal.ToString uses the current culture, so the decimal separator follows the
                ' system settings.
                arLoad_Document(i).Value = mSUMK_Total.ToString
                arLoad_Document(i).Row = dr

                arLoad_Document(i).PRExistInfoSchet = False
                arLoad_Document(i).PRExistInfoInPart = False
                arLoad_Document(i).PRExistInfoInPartBanks = False
                arLoad_Document(i).PRExistInfoPS = False
                arLoad_Document(i).PRExistInfoDogovor = False
                arLoad_Document(i).PRExistInfoRazresh = False
                arLoad_Document(i).PRExistInfoTransh = False
                arLoad_Document(i).PRExistInfoZaim = False
                arLoad_Document(i).PRExistInfoGraf_Plat = False
                arLoad_Document(i).PRExistInfoGraf_Vozvr = False

                arLoad_Document(i).LoadDoc = sTable
            End If

        Next


        'PRExistInfoSchet
        For dr = 0 To i
            ' Stamps the document-wide flags on every entry from index 0 to i, replacing the False
            ' values written at each append. When nothing was appended, i is -1 and the loop does
            ' not run.
            arLoad_Document(dr).PRExistInfoSchet = mPRExistInfoSchet
            arLoad_Document(dr).PRExistInfoInPart = mPRExistInfoInPart
            arLoad_Document(dr).PRExistInfoInPartBanks = mPRExistInfoInPartBanks
            arLoad_Document(dr).PRExistInfoPS = mPRExistInfoPS
            arLoad_Document(dr).PRExistInfoDogovor = mPRExistInfoDogovor
            arLoad_Document(dr).PRExistInfoRazresh = mPRExistInfoRazresh
            arLoad_Document(dr).PRExistInfoTransh = mPRExistInfoTransh
            arLoad_Document(dr).PRExistInfoZaim = mPRExistInfoZaim
            arLoad_Document(dr).PRExistInfoGraf_Plat = mPRExistInfoGraf_Plat
            arLoad_Document(dr).PRExistInfoGraf_Vozvr = mPRExistInfoGraf_Vozvr
        Next 'dr

        ' Reached only when every section has been read without an error exit.
        FillArrayFieldsSPR_CONFIRM_138I = True

    End Function

End Class
