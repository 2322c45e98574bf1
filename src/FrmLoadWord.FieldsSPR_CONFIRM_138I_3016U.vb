' Reads one filled-in Word confirmation document and turns its contents into a flat list of field
' entries for the caller to check or load. Document variables without an SPR_CONFIRM or SYSTEM
' prefix become header entries with row 0. A note table under the bmTabPRIM bookmark is read next,
' then the main table under bmTabSPR_CONFIRM, where each non-blank row yields one entry per mapped
' column, its prefixed SPR_CONFIRM variables, and four fixed SPR_CONFIRM entries. A SUMK total and
' document-wide flags are added last, and any field that fails lookup or parsing aborts the whole
' file with a message and a log entry.
Imports BCCAS.BL
Imports BCCAS.Constants
Imports BCCAS.SystemConst
Imports BCCAS.TableConst
Imports BCCAS.Enumer
Imports BCCAS.DB
Imports BCCAS.TypeConst

Partial Public Class FrmLoadWord
    Inherits System.Windows.Forms.Form

#Region "Доп функции"

    ''' <summary>
    ''' Fills arLoad_Document from WordDoc and returns True only when the whole document was read.
    ''' On any parsing or lookup failure it jumps to ExitFillArr, so the result stays False and the
    ''' array keeps whatever entries were added before the failure. sTable is used as the table name
    ''' for unprefixed variables and all main-table columns, and is stored as LoadDoc on every
    ''' entry.
    ''' </summary>
    Private Function FillArrayFieldsSPR_CONFIRM_138I_3016U(ByVal WordApp As Object, ByVal WordDoc As Object _
                                               , ByVal FileName As String _
                                               , ByRef arLoad_Document() As IMPORT_EXPORT_DATA.strLoad_Document _
                                               , ByVal sTable As String) As Boolean

        ' These four locals are reused for each field: GetTypeCurItemFromDBTable returns the type
        ' and fills iLength and sISNull, and a negative iLength marks a failed lookup.
        Dim sType As String = ""
        Dim sTable1 As String = ""
        Dim sName As String = ""
        Dim iLength As Integer = 0
        Dim sISNull As String = ""
        Dim q As Object = Nothing
        Dim indexArray As Integer = -1
        Dim o As Object

        ' These flags describe the whole document, not a single row. They are gathered while
        ' reading and then copied onto every entry at the end, so each entry starts with False.
        Dim PRExistInfoSchet As Boolean = False
        Dim PRExistInfoPS As Boolean = False
        Dim PRExistInfoInPart As Boolean = False
        Dim PRExistInfoInPartBanks As Boolean = False
        Dim PRExistInfoDogovor As Boolean = False
        Dim PRExistInfoRazresh As Boolean = False
        Dim PRExistInfoTransh As Boolean = False
        Dim PRExistInfoZaim As Boolean = False
        Dim PRExistInfoGraf_Plat As Boolean = False
        Dim PRExistInfoGraf_Vozvr As Boolean = False

        ' The result is False until the last statement, so every early GoTo ExitFillArr reports
        ' failure.
        FillArrayFieldsSPR_CONFIRM_138I_3016U = False

        ' This leaves one default element, so with no fields at all the caller gets a one-element
        ' array while indexArray stays -1. Each later append grows the array to indexArray + 1
        ' elements.
        ReDim arLoad_Document(0)
        indexArray = -1

        'переменные
        For Each q In WordDoc.Variables
            ' A name with "__" after its first character splits into table and column, so
            ' "PS__NAME" gives table PS and column NAME. A name without "__", or one that starts
            ' with it (IndexOf returns 0), is kept whole and filed under sTable.
            If q.name.ToString.Trim.IndexOf("__") <= 0 Then
                sTable1 = sTable
                sName = q.Name.ToString.Trim
            Else
                sTable1 = q.Name.ToString.Trim.Substring(0, q.Name.ToString.Trim.IndexOf("__"))
                sName = q.Name.ToString.Trim.Substring(q.Name.ToString.Trim.IndexOf("__") + 2, q.Name.ToString.Trim.Length - (q.Name.ToString.Trim.IndexOf("__") + 2))
            End If

            ' Variables prefixed SPR_CONFIRM are left for the per-row pass below and SYSTEM ones
            ' are ignored. Any variable whose prefix is PS also marks the document as holding PS
            ' data.
            If sTable1 <> "SPR_CONFIRM" And sTable1 <> "SYSTEM" Then
                If sTable1 = "PS" Then PRExistInfoPS = True
                ' TELEX gets a fixed varchar(40), non-null description in the RESIDENTS table
                ' whatever its prefix, so no table lookup is done for it.
                If sName = "TELEX" Then
                    sType = "varchar"
                    iLength = 40
                    sISNull = "0"
                    sName = "TELEX"
                    sTable1 = "RESIDENTS"
                Else
                    sType = GetTypeCurItemFromDBTable(sName, sTable1, iLength, sISNull)
                End If
                ' When the lookup fails, the text it returned in sType is shown as the detail.
                ' WriteError, WriteTab and WriteString record that loading of this file stopped.
                If iLength < 0 Then
                    MsgError("Ошибка при разборе поля " & GetDescField(q.Name, sTable) & " из файла " & FileName + Chr(13) + Chr(10) + sType, Me.Text)
                    WriteError(sw, "Ошибка при разборе поля " & GetDescField(q.Name, sTable) & " из файла " & FileName, sType)
                    WriteTab(sw)
                    WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                    GoTo ExitFillArr
                End If

                indexArray = indexArray + 1
                ReDim Preserve arLoad_Document(indexArray)

                ' NameField keeps the variable's name exactly as written in Word, while NameColumn
                ' and NameTable hold the split parts.
                arLoad_Document(indexArray).NameField = q.name.ToString
                arLoad_Document(indexArray).NameColumn = sName
                arLoad_Document(indexArray).NameTable = sTable1
                arLoad_Document(indexArray).Length = iLength
                arLoad_Document(indexArray).Type = sType
                arLoad_Document(indexArray).ISNull = sISNull
                arLoad_Document(indexArray).Value = q.value.ToString
                ' Row 0 marks a header value that belongs to the document as a whole rather than
                ' to a table row.
                arLoad_Document(indexArray).row = 0
                arLoad_Document(indexArray).PRExistInfoSchet = False
                arLoad_Document(indexArray).PRExistInfoInPart = False
                arLoad_Document(indexArray).PRExistInfoInPartBanks = False
                arLoad_Document(indexArray).PRExistInfoPS = False
                arLoad_Document(indexArray).PRExistInfoDogovor = False
                arLoad_Document(indexArray).PRExistInfoRazresh = False
                arLoad_Document(indexArray).PRExistInfoTransh = False
                arLoad_Document(indexArray).PRExistInfoZaim = False
                arLoad_Document(indexArray).PRExistInfoGraf_Plat = False
                arLoad_Document(indexArray).PRExistInfoGraf_Vozvr = False
                arLoad_Document(indexArray).LoadDoc = sTable
            End If
        Next

        Dim Variables As Object
        Dim iTableRow As Integer
        Dim iTableColumn2 As Integer
        Dim iTableColumn As Integer
        Dim sValue As String = ""
        Dim iRow As Integer = 0
        Dim iTableRowOld As Integer = 0
        Dim flRow As Boolean = False
        ' These hold values from earlier columns of the current row, so the later columns VALK,
        ' SUMK, SUMK_OZHID and D_DOC can fall back on them. They are only set again when the table
        ' reaches those columns.
        Dim SPR_CONFIRM__VALP As String = ""
        Dim SPR_CONFIRM__SUMP As String = ""
        Dim SPR_CONFIRM__SUMP_OZHID As String = ""
        Dim SPR_CONFIRM__N_GTD As String = ""

        ' This is a running sum of SUMK over every kept row of the main table. It is emitted once
        ' per row after the table is read.
        Dim SPR_CONFIRM__TotalSum_SUMK As Decimal = 0

        ' stPRIM stays Nothing until the first non-blank note row is kept, and iRow1 is the index
        ' of its last element.
        Dim iRow1 As Integer = -1
        Dim stPRIM() As stPRIM


        'закладки
        For Each o In WordDoc.Bookmarks
            If o.NAME.ToString.Trim.ToUpper = "bmTabPRIM".ToUpper Then
                ' Selecting the bookmark and then taking the first table of the selection only
                ' works if the bookmarked range covers that table.
                CType(WordDoc.Bookmarks("bmTabPRIM"), Object).Select()
                Variables = WordApp.Selection.Tables.Item(1)
                ' Row 1 is treated as a header. Rows whose cells are all blank after
                ' DeleteSystemSymbol are skipped.
                For iTableRow = 2 To Variables.Rows.Count
                    flRow = False
                    For iTableColumn = 1 To Variables.Columns.Count
                        sValue = DeleteSystemSymbol(Variables.Cell(iTableRow, iTableColumn).Range.Text)
                        If sValue.Trim.Length > 0 Then
                            flRow = True
                            Exit For
                        End If
                    Next
                    If flRow Then
                        iRow1 = iRow1 + 1
                        ReDim Preserve stPRIM(iRow1)

                        ' Column 1 holds the main-table row number as text and column 2 holds the
                        ' note for that row. Both are kept as strings.
                        stPRIM(iRow1).Row = DeleteSystemSymbol(Variables.Cell(iTableRow, 1).Range.Text)
                        stPRIM(iRow1).Prim = DeleteSystemSymbol(Variables.Cell(iTableRow, 2).Range.Text)

                    End If
                Next
            End If
        Next

        ' If the document has several bookmarks with this name, the table is selected again for
        ' each one. iRow restarts at 0 each time, while entries keep being appended.
        For Each o In WordDoc.Bookmarks
            If o.NAME.ToString.Trim.ToUpper = "bmTabSPR_CONFIRM".ToUpper Then
                CType(WordDoc.Bookmarks("bmTabSPR_CONFIRM"), Object).Select()
                Variables = WordApp.Selection.Tables.Item(1)
                iRow = 0
                ' The first kept row gets number 1. Each later kept row adds one, and blank rows
                ' get no number.
                iTableRowOld = 0
                ' The first four rows are treated as headers, and data starts at row 5. A row
                ' counts as data only if at least one cell has non-blank text.
                For iTableRow = 5 To Variables.Rows.Count
                    flRow = False
                    For iTableColumn = 1 To Variables.Columns.Count
                        sValue = DeleteSystemSymbol(Variables.Cell(iTableRow, iTableColumn).Range.Text)
                        If sValue.Trim.Length > 0 Then
                            flRow = True
                            Exit For
                        End If
                    Next

                    If flRow Then
                        ' The loop runs one step past the last real column. That extra index
                        ' carries the note from stPRIM instead of a cell value.
                        For iTableColumn2 = 1 To Variables.Columns.Count + 1
                            If iTableColumn2 <> Variables.Columns.Count + 1 Then
                                sValue = DeleteSystemSymbol(Variables.Cell(iTableRow, iTableColumn2).Range.Text)
                            Else
                                sValue = ""
                                ' The note's row text is compared as a string with the current
                                ' iRow, which has already been increased for this row by then. If
                                ' several notes name the same row, the last one wins.
                                If stPRIM IsNot Nothing Then
                                    For Each q1 In stPRIM
                                        If q1.Row = iRow.ToString Then
                                            sValue = q1.Prim
                                        End If
                                    Next
                                End If
                            End If

                            ' iRow is raised on the first column of each kept row, so all entries
                            ' of that row, including the extra column and the fixed entries below,
                            ' share the same number.
                            If iTableRow <> iTableRowOld Then
                                iRow = iRow + 1
                                iTableRowOld = iTableRow
                            End If

                            sName = ""
                            ' Columns 7 and 11, and any index above 16, match no case. Their sName
                            ' stays empty and they produce no entry.
                            Select Case iTableColumn2
                                Case 1
                                    sName = "NPP"
                                Case 2
                                    sName = "N_GTD"
                                    SPR_CONFIRM__N_GTD = sValue
                                Case 3
                                    sName = "D_DOC"
                                    ' A blank date is built from characters 10–15 of N_GTD when it
                                    ' is at least 23 characters long. For example, "150321" at
                                    ' those positions gives "15.03.2021".
                                    If sValue.TrimStart().Length = 0 And SPR_CONFIRM__N_GTD.Trim.Length >= 23 Then
                                        sValue = SPR_CONFIRM__N_GTD.Substring(9, 2) & "." & SPR_CONFIRM__N_GTD.Substring(11, 2) & ".20" & SPR_CONFIRM__N_GTD.Substring(13, 2)
                                    End If
                                Case 4
                                    sName = "KODD"
                                Case 5
                                    sName = "VALP"
                                    ' VALP and SUMP are remembered here because columns 9 and 10
                                    ' of the same row are read after them in this loop.
                                    SPR_CONFIRM__VALP = sValue
                                Case 6
                                    sName = "SUMP"
                                    SPR_CONFIRM__SUMP = sValue
                                Case 8
                                    sName = "SUMP_OZHID"
                                    SPR_CONFIRM__SUMP_OZHID = sValue
                                Case 9
                                    sName = "VALK"
                                    ' A blank currency is replaced by the row's VALP value.
                                    If sValue.TrimStart().Length = 0 Then
                                        sValue = SPR_CONFIRM__VALP
                                    End If

                                Case 10
                                    sName = "SUMK"
                                    ' A blank SUMK is replaced by SUMP. Because the SUMK total
                                    ' below uses the value after this replacement, such a row
                                    ' still adds to the total.
                                    If sValue.Trim.Length = 0 Then
                                        sValue = SPR_CONFIRM__SUMP
                                    End If
                                Case 12
                                    sName = "SUMK_OZHID"
                                    ' SUMK_OZHID is replaced only when its own cell is blank and
                                    ' SUMP_OZHID has text, so a blank value is never copied.
                                    If sValue.Trim.Length = 0 And SPR_CONFIRM__SUMP_OZHID.Trim.Length > 0 Then
                                        sValue = SPR_CONFIRM__SUMP_OZHID
                                    End If

                                Case 13
                                    sName = "PRIZ_POST"
                                Case 14
                                    sName = "D_OZHID"
                                Case 15
                                    sName = "KODS"
                                Case 16
                                    ' This is the last case, so with a 15-column table the extra
                                    ' note index is 16 and the note is stored as PRIM_VBK. With a
                                    ' 16-column table, column 16 holds PRIM_VBK and the note at
                                    ' index 17 is dropped.
                                    sName = "PRIM_VBK"

                            End Select

                            ' Only named columns are looked up and stored. Blank cells in named
                            ' columns still produce an entry with an empty Value.
                            If sName.Trim.Length > 0 Then
                                If sName = "SUMK" And sValue.Trim.Length > 0 Then
                                    ' The total runs over SUMK after the fallback, so a row with a
                                    ' blank SUMK still counts its SUMP. Text that CDec cannot
                                    ' convert aborts the whole file with a message.
                                    Try
                                        ' The cell text is first reformatted by FormatSumAfterWord
                                        ' and ChangeDecimalSymbol, then converted with CDec. For
                                        ' example, rows with SUMK 100 and 50.5 bring the total to
                                        ' 150.5.
                                        SPR_CONFIRM__TotalSum_SUMK = SPR_CONFIRM__TotalSum_SUMK + CDec(ChangeDecimalSymbol(FormatSumAfterWord(sValue)))
                                    Catch ex As System.Exception
                                        MsgError("Ошибка при разборе поля " & GetDescField(sName, sTable) & " из файла " & FileName + Chr(13) + Chr(10) + ex.Message, Me.Text)
                                        WriteError(sw, "Ошибка при разборе поля " & GetDescField(sName, sTable) & " из файла " & FileName, ex.Message)
                                        WriteTab(sw)
                                        WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                                        GoTo ExitFillArr
                                    End Try
                                End If

                                ' Every main-table column is described from the sTable table,
                                ' whatever table the header variables named.
                                sTable1 = sTable
                                sType = GetTypeCurItemFromDBTable(sName, sTable1, iLength, sISNull)
                                If iLength < 0 Then
                                    MsgError("Ошибка при разборе поля " & GetDescField(sName, sTable1) & " из файла " & FileName + Chr(13) + Chr(10) + sType, Me.Text)
                                    WriteError(sw, "Ошибка при разборе поля " & GetDescField(sName, sTable1) & " из файла " & FileName, sType)
                                    WriteTab(sw)
                                    WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                                    GoTo ExitFillArr
                                End If

                                indexArray = indexArray + 1
                                ReDim Preserve arLoad_Document(indexArray)

                                ' NameField is built in the same "TABLE__COLUMN" form that Word
                                ' variable names use. NameColumn alone holds the bare column name.
                                arLoad_Document(indexArray).NameField = sTable1 & "__" & sName
                                arLoad_Document(indexArray).NameColumn = sName
                                arLoad_Document(indexArray).NameTable = sTable1
                                arLoad_Document(indexArray).Length = iLength
                                arLoad_Document(indexArray).Type = sType
                                arLoad_Document(indexArray).ISNull = sISNull
                                arLoad_Document(indexArray).Value = sValue
                                ' The row number links this entry to the other entries of the same
                                ' table row.
                                arLoad_Document(indexArray).row = iRow
                                arLoad_Document(indexArray).PRExistInfoSchet = False
                                arLoad_Document(indexArray).PRExistInfoInPart = False
                                arLoad_Document(indexArray).PRExistInfoInPartBanks = False
                                arLoad_Document(indexArray).PRExistInfoPS = False
                                arLoad_Document(indexArray).PRExistInfoDogovor = False
                                arLoad_Document(indexArray).PRExistInfoRazresh = False
                                arLoad_Document(indexArray).PRExistInfoTransh = False
                                arLoad_Document(indexArray).PRExistInfoZaim = False
                                arLoad_Document(indexArray).PRExistInfoGraf_Plat = False
                                arLoad_Document(indexArray).PRExistInfoGraf_Vozvr = False
                                arLoad_Document(indexArray).LoadDoc = sTable

                            End If
                        Next

                        'распихиваем нужную инфу в другие поля
                        'добавляем переменные из word в строку с искомой информацией, т.к. они могут хранить данные о корректоре
                        '!!!обязательно после разбора таблицы word, т.к. в предыдущем коде находим столбцы соответствующие фильтрам !!!
                        For Each q In WordDoc.Variables
                            ' iLength is reset before each variable, so a value from the previous
                            ' field cannot carry over into this one.
                            iLength = 0
                            If q.name.ToString.Trim.IndexOf("__") <= 0 Then
                                sTable1 = sTable
                                sName = q.Name.ToString.Trim
                            Else
                                sTable1 = q.Name.ToString.Trim.Substring(0, q.Name.ToString.Trim.IndexOf("__"))
                                sName = q.Name.ToString.Trim.Substring(q.Name.ToString.Trim.IndexOf("__") + 2, q.Name.ToString.Trim.Length - (q.Name.ToString.Trim.IndexOf("__") + 2))
                            End If
                            ' Only SPR_CONFIRM variables are read here, and they are repeated for
                            ' each kept row with that row's number. Their value is taken before
                            ' the name checks so that U_ISB_ID can change it.
                            If sTable1 = "SPR_CONFIRM" Then
                                Dim SPR_CONFIRM__DOL_UPOLNOMR As String = ""
                                SPR_CONFIRM__DOL_UPOLNOMR = q.value.ToString
                                ' These five names get fixed descriptions in sTable, and only
                                ' other SPR_CONFIRM variables are looked up in the database table.
                                If sName <> "DOL_UPOLNOMR1" Then
                                    If sName <> "DOL_UPOLNOMR2" Then
                                        If sName <> "FIO_UPOLNOMR1" Then
                                            If sName <> "FIO_UPOLNOMR2" Then
                                                If sName <> "U_ISB_ID" Then
                                                    'ничего не изенилось
                                                    sType = GetTypeCurItemFromDBTable(sName, sTable1, iLength, sISNull)
                                                Else
                                                    sType = "varchar"
                                                    iLength = 40
                                                    sISNull = "1"
                                                    sName = "U_ISB_ID"
                                                    sTable1 = sTable
                                                    ' A non-blank value gets the row number appended, so
                                                    ' "ABC" on row 3 becomes "ABC3". This keeps the
                                                    ' value different on each row.
                                                    If SPR_CONFIRM__DOL_UPOLNOMR.Trim.Length > 0 Then SPR_CONFIRM__DOL_UPOLNOMR = SPR_CONFIRM__DOL_UPOLNOMR & CType(iRow, String)
                                                End If
                                            Else
                                                sType = "varchar"
                                                iLength = 100
                                                sISNull = "1"
                                                sName = "FIO_UPOLNOMR2"
                                                sTable1 = sTable
                                            End If
                                        Else
                                            sType = "varchar"
                                            iLength = 100
                                            sISNull = "1"
                                            sName = "FIO_UPOLNOMR1"
                                            sTable1 = sTable
                                        End If
                                    Else
                                        sType = "varchar"
                                        iLength = 100
                                        sISNull = "1"
                                        sName = "DOL_UPOLNOMR2"
                                        sTable1 = sTable
                                    End If
                                Else
                                    sType = "varchar"
                                    iLength = 100
                                    sISNull = "1"
                                    sName = "DOL_UPOLNOMR1"
                                    sTable1 = sTable
                                End If
                                ' Only the database lookup branch can give a negative length here,
                                ' because the fixed branches set iLength to 40 or 100.
                                If iLength < 0 Then
                                    MsgError("Ошибка при разборе поля " & GetDescField(q.Name, sTable) & " из файла " & FileName + Chr(13) + Chr(10) + sType, Me.Text)
                                    WriteError(sw, "Ошибка при разборе поля " & GetDescField(q.Name, sTable) & " из файла " & FileName, sType)
                                    WriteTab(sw)
                                    WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                                    GoTo ExitFillArr
                                End If

                                indexArray = indexArray + 1
                                ReDim Preserve arLoad_Document(indexArray)

                                arLoad_Document(indexArray).NameField = q.name.ToString
                                arLoad_Document(indexArray).NameColumn = sName
                                arLoad_Document(indexArray).NameTable = sTable1
                                arLoad_Document(indexArray).Length = iLength
                                arLoad_Document(indexArray).Type = sType
                                arLoad_Document(indexArray).ISNull = sISNull
                                ' The stored value is the variable's text, or the text with the
                                ' row number added for U_ISB_ID.
                                arLoad_Document(indexArray).Value = SPR_CONFIRM__DOL_UPOLNOMR
                                arLoad_Document(indexArray).row = iRow
                                arLoad_Document(indexArray).PRExistInfoSchet = False
                                arLoad_Document(indexArray).PRExistInfoInPart = False
                                arLoad_Document(indexArray).PRExistInfoInPartBanks = False
                                arLoad_Document(indexArray).PRExistInfoPS = False
                                arLoad_Document(indexArray).PRExistInfoDogovor = False
                                arLoad_Document(indexArray).PRExistInfoRazresh = False
                                arLoad_Document(indexArray).PRExistInfoTransh = False
                                arLoad_Document(indexArray).PRExistInfoZaim = False
                                arLoad_Document(indexArray).PRExistInfoGraf_Plat = False
                                arLoad_Document(indexArray).PRExistInfoGraf_Vozvr = False
                                arLoad_Document(indexArray).LoadDoc = sTable
                            End If

                        Next

                        ' Four fixed entries follow for each kept row: PD_ID, SPR_ID and NPP as
                        ' int "0", and PRIZ_138 as char "1". All of them are in the SPR_CONFIRM
                        ' table and carry this row's number.
                        indexArray = indexArray + 1

                        sTable1 = "SPR_CONFIRM"
                        ReDim Preserve arLoad_Document(indexArray)
                        ' Unlike the column entries, PD_ID, SPR_ID and NPP use the bare column
                        ' name as NameField, with no table prefix.
                        arLoad_Document(indexArray).NameField = "PD_ID"
                        arLoad_Document(indexArray).NameColumn = "PD_ID"
                        arLoad_Document(indexArray).NameTable = sTable1
                        arLoad_Document(indexArray).Length = 20
                        arLoad_Document(indexArray).Type = "int"
                        arLoad_Document(indexArray).ISNull = CType(0, String)
                        arLoad_Document(indexArray).Value = "0"
                        arLoad_Document(indexArray).row = iRow
                        arLoad_Document(indexArray).PRExistInfoSchet = False
                        arLoad_Document(indexArray).PRExistInfoInPart = False
                        arLoad_Document(indexArray).PRExistInfoInPartBanks = False
                        arLoad_Document(indexArray).PRExistInfoPS = False
                        arLoad_Document(indexArray).PRExistInfoDogovor = False
                        arLoad_Document(indexArray).PRExistInfoRazresh = False
                        arLoad_Document(indexArray).PRExistInfoTransh = False
                        arLoad_Document(indexArray).PRExistInfoZaim = False
                        arLoad_Document(indexArray).PRExistInfoGraf_Plat = False
                        arLoad_Document(indexArray).PRExistInfoGraf_Vozvr = False
                        arLoad_Document(indexArray).LoadDoc = sTable

                        indexArray = indexArray + 1

                        ReDim Preserve arLoad_Document(indexArray)
                        arLoad_Document(indexArray).NameField = "SPR_ID"
                        arLoad_Document(indexArray).NameColumn = "SPR_ID"
                        arLoad_Document(indexArray).NameTable = sTable1
                        arLoad_Document(indexArray).Length = 20
                        arLoad_Document(indexArray).Type = "int"
                        arLoad_Document(indexArray).ISNull = CType(0, String)
                        arLoad_Document(indexArray).Value = "0"
                        arLoad_Document(indexArray).row = iRow
                        arLoad_Document(indexArray).PRExistInfoSchet = False
                        arLoad_Document(indexArray).PRExistInfoInPart = False
                        arLoad_Document(indexArray).PRExistInfoInPartBanks = False
                        arLoad_Document(indexArray).PRExistInfoPS = False
                        arLoad_Document(indexArray).PRExistInfoDogovor = False
                        arLoad_Document(indexArray).PRExistInfoRazresh = False
                        arLoad_Document(indexArray).PRExistInfoTransh = False
                        arLoad_Document(indexArray).PRExistInfoZaim = False
                        arLoad_Document(indexArray).PRExistInfoGraf_Plat = False
                        arLoad_Document(indexArray).PRExistInfoGraf_Vozvr = False
                        arLoad_Document(indexArray).LoadDoc = sTable

                        indexArray = indexArray + 1

                        ReDim Preserve arLoad_Document(indexArray)
                        arLoad_Document(indexArray).NameField = "NPP"
                        arLoad_Document(indexArray).NameColumn = "NPP"
                        arLoad_Document(indexArray).NameTable = sTable1
                        arLoad_Document(indexArray).Length = 20
                        arLoad_Document(indexArray).Type = "int"
                        arLoad_Document(indexArray).ISNull = CType(0, String)
                        arLoad_Document(indexArray).Value = "0"
                        arLoad_Document(indexArray).row = iRow
                        arLoad_Document(indexArray).PRExistInfoSchet = False
                        arLoad_Document(indexArray).PRExistInfoInPart = False
                        arLoad_Document(indexArray).PRExistInfoInPartBanks = False
                        arLoad_Document(indexArray).PRExistInfoPS = False
                        arLoad_Document(indexArray).PRExistInfoDogovor = False
                        arLoad_Document(indexArray).PRExistInfoRazresh = False
                        arLoad_Document(indexArray).PRExistInfoTransh = False
                        arLoad_Document(indexArray).PRExistInfoZaim = False
                        arLoad_Document(indexArray).PRExistInfoGraf_Plat = False
                        arLoad_Document(indexArray).PRExistInfoGraf_Vozvr = False
                        arLoad_Document(indexArray).LoadDoc = sTable

                        indexArray = indexArray + 1

                        ReDim Preserve arLoad_Document(indexArray)
                        ' PRIZ_138 is stored with a prefixed NameField and the value "1" on every
                        ' row of this document.
                        arLoad_Document(indexArray).NameField = sTable1 & "__PRIZ_138"
                        arLoad_Document(indexArray).NameColumn = "PRIZ_138"
                        arLoad_Document(indexArray).NameTable = sTable1
                        arLoad_Document(indexArray).Length = 1
                        arLoad_Document(indexArray).Type = "char"
                        arLoad_Document(indexArray).ISNull = CType(0, String)
                        arLoad_Document(indexArray).Value = "1"
                        arLoad_Document(indexArray).row = iRow
                        arLoad_Document(indexArray).PRExistInfoSchet = False
                        arLoad_Document(indexArray).PRExistInfoInPart = False
                        arLoad_Document(indexArray).PRExistInfoInPartBanks = False
                        arLoad_Document(indexArray).PRExistInfoPS = False
                        arLoad_Document(indexArray).PRExistInfoDogovor = False
                        arLoad_Document(indexArray).PRExistInfoRazresh = False
                        arLoad_Document(indexArray).PRExistInfoTransh = False
                        arLoad_Document(indexArray).PRExistInfoZaim = False
                        arLoad_Document(indexArray).PRExistInfoGraf_Plat = False
                        arLoad_Document(indexArray).PRExistInfoGraf_Vozvr = False
                        arLoad_Document(indexArray).LoadDoc = sTable

                    End If
                Next
            End If
        Next

        ' iRow now holds the number of kept rows from the last matching bookmark. The same grand
        ' total is written to the DOP_INFO table once per row, so two rows totalling 150.5 give
        ' two entries of 150.5, for rows 1 and 2.
        For iTableRow = 1 To iRow
            ' A zero or negative total, or a table with no SUMK text, adds no total entries.
            If SPR_CONFIRM__TotalSum_SUMK > 0 Then
                indexArray = indexArray + 1

                ReDim Preserve arLoad_Document(indexArray)

                arLoad_Document(indexArray).NameField = "SPR_CONFIRM__TOTAL_SUMK"
                arLoad_Document(indexArray).NameColumn = "SPR_CONFIRM__TOTAL_SUMK"
                arLoad_Document(indexArray).NameTable = "DOP_INFO"
                arLoad_Document(indexArray).Length = 20
                arLoad_Document(indexArray).Type = "decimal"
                arLoad_Document(indexArray).ISNull = CType(0, String)
                ' Decimal.ToString formats the total with the current culture's decimal separator.
                arLoad_Document(indexArray).Value = SPR_CONFIRM__TotalSum_SUMK.ToString
                arLoad_Document(indexArray).row = iTableRow
                arLoad_Document(indexArray).PRExistInfoSchet = False
                arLoad_Document(indexArray).PRExistInfoInPart = False
                arLoad_Document(indexArray).PRExistInfoInPartBanks = False
                arLoad_Document(indexArray).PRExistInfoPS = False
                arLoad_Document(indexArray).PRExistInfoDogovor = False
                arLoad_Document(indexArray).PRExistInfoRazresh = False
                arLoad_Document(indexArray).PRExistInfoTransh = False
                arLoad_Document(indexArray).PRExistInfoZaim = False
                arLoad_Document(indexArray).PRExistInfoGraf_Plat = False
                arLoad_Document(indexArray).PRExistInfoGraf_Vozvr = False
                arLoad_Document(indexArray).LoadDoc = sTable
            End If
        Next


        ' The flags are only final once every variable has been read, so they are copied onto all
        ' entries here, replacing the False values set when each entry was added.
        For i = 0 To indexArray
            arLoad_Document(i).PRExistInfoSchet = PRExistInfoSchet
            arLoad_Document(i).PRExistInfoInPart = PRExistInfoInPart
            arLoad_Document(i).PRExistInfoInPartBanks = PRExistInfoInPartBanks
            arLoad_Document(i).PRExistInfoPS = PRExistInfoPS
            arLoad_Document(i).PRExistInfoDogovor = PRExistInfoDogovor
            arLoad_Document(i).PRExistInfoRazresh = PRExistInfoRazresh
            arLoad_Document(i).PRExistInfoTransh = PRExistInfoTransh
            arLoad_Document(i).PRExistInfoZaim = PRExistInfoZaim
            arLoad_Document(i).PRExistInfoGraf_Plat = PRExistInfoGraf_Plat
            arLoad_Document(i).PRExistInfoGraf_Vozvr = PRExistInfoGraf_Vozvr
        Next

        ' This is reached only when every field was read, so it is the only place that reports
        ' success.
        FillArrayFieldsSPR_CONFIRM_138I_3016U = True

        'вот тут ошибка если по ругани выход отсюда
ExitFillArr:
    End Function

#End Region

End Class
