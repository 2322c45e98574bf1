' Turns a Word document's variables and its confirmation table into a flat list of field entries.
' Each entry carries a target table, column, type, length, nullability, text value and row number.
' A single function does this in three passes. First, variables for other tables go in with row 0.
' Then each non-blank row of the bookmarked table yields its cell entries, copies of the
' SPR_CONFIRM header variables and three zero-valued id entries. Finally a total entry is added
' per row, and a failed metadata lookup or an unparsable sum stops the import after a message and
' a log entry on sw.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports BCCAS
Imports BCCAS.Data
Imports BCCAS.BaseReports
Imports BCCAS.BaseObjectsServer

Partial Public Class FrmLoadWord
    Inherits System.Windows.Forms.Form



#Region "Заполнение массива на основе закладок Word"

    ''' <summary>
    ''' Returns True once the array is complete. Every failure leaves through Exit Function with the
    ''' default False still set, and the caller keeps whatever entries were appended up to that
    ''' point. WordApp and WordDoc are late-bound Objects, so Variables, Bookmarks, Selection and
    ''' table members are resolved at run time. sTable serves as the table for unprefixed names and
    ''' for every table cell entry, and it is written as LoadDoc on each entry.
    ''' </summary>
    Private Function FillArrayFieldsSPR_CONFIRM(ByVal WordApp As Object, _
                                                ByVal WordDoc As Object, _
                            ByVal FileName As String, _
                            ByRef arLoad_Document() As IMPORT_EXPORT_DATA.strLoad_Document, _
                            ByVal sTable As String) As Boolean

        Dim dt_s As String = ""
        Dim sNameTable As String = ""
        Dim sNameField As String = ""
        Dim TypeData As String = ""
        ' lLength doubles as the lookup status: a negative value after GetTypeCurItemFromDBTable
        ' is treated as a failed lookup, and TypeData then goes into the error text.
        Dim lLength As Integer = 0
        Dim ISNUll As String = ""
        Dim ItemWord As Object
        ' iEl is the index of the last filled element; -1 means nothing has been stored yet.
        Dim iEl As Integer = -1
        Dim ItemBMWord As Object

        '--- флаги блокировок, что-бы каждый раз не делать проверку ---
        'информация по счетам
        Dim PRExistInfoSchet As Boolean = False
        'информация о товарах в счет-фактуре
        Dim PRExistInfoInPart As Boolean = False
        'спецификации к счет-фактуре принадлежат банкам-партнерам
        Dim PRExistInfoInPartBanks As Boolean = False
        ' The result starts False so that every early Exit Function reports failure to the caller.
        FillArrayFieldsSPR_CONFIRM = False

        '--- проверка на то чтобы из документа небыло передачи информации по платежным ---
        Dim PRExistInfoPS As Boolean = False
        '----------------------------------------------------------------------------------

        Dim PRExistInfoDogovor As Boolean = False
        ' These flags, like PRExistInfoSchet above, are copied onto every entry at the end. In
        ' this function only PRExistInfoPS is ever set to True, so the rest always end up False.
        Dim PRExistInfoRazresh As Boolean = False
        Dim PRExistInfoTransh As Boolean = False
        Dim PRExistInfoZaim As Boolean = False
        Dim PRExistInfoGraf_Plat As Boolean = False
        Dim PRExistInfoGraf_Vozvr As Boolean = False

        ' Because the array starts with one element and iEl is -1, the first appended entry
        ' overwrites element 0. If nothing is appended, the caller still receives one element
        ' holding default values.
        ReDim arLoad_Document(0)
        iEl = -1


        '---заполним поля формы для входных переменных---
        For Each ItemWord In WordDoc.Variables

            ' IndexOf returns -1 when "__" is absent and 0 when the name starts with it; both
            ' cases keep the whole name as the field and use sTable. Otherwise the name splits at
            ' the first "__", so "PS__SUM" gives table "PS" and field "SUM".
            If ItemWord.name.ToString.Trim.IndexOf("__") <= 0 Then
                sNameTable = sTable
                sNameField = ItemWord.Name.ToString.Trim
            Else
                sNameTable = ItemWord.Name.ToString.Trim.Substring(0, ItemWord.Name.ToString.Trim.IndexOf("__"))
                sNameField = ItemWord.Name.ToString.Trim.Substring(ItemWord.Name.ToString.Trim.IndexOf("__") + 2, _
                                                      ItemWord.Name.ToString.Trim.Length - _
                                                      (ItemWord.Name.ToString.Trim.IndexOf("__") + 2))

            End If

            ' Variables whose table resolves to SPR_CONFIRM or SYSTEM are skipped here. The
            ' SPR_CONFIRM ones are added later, once per non-blank table row, and not at all if
            ' the table yields no rows.
            If sNameTable <> "SPR_CONFIRM" And sNameTable <> "SYSTEM" Then
                ' A single PS-prefixed variable marks the whole result, since the flag is applied
                ' to every entry after all passes.
                If sNameTable = "PS" Then
                    PRExistInfoPS = True
                End If

                ' A TELEX field is always mapped to RESIDENTS as a not-null varchar of 40,
                ' whatever prefix it had, and skips the database lookup.
                If sNameField = "TELEX" Then

                    TypeData = "varchar"
                    lLength = 40
                    ISNUll = "0"
                    sNameField = "TELEX"
                    sNameTable = "RESIDENTS"

                Else

                    ' For any other field, the type, length and nullability come from the lookup
                    ' for that table and column.
                    TypeData = IMPORT_EXPORT_DATA.GetTypeCurItemFromDBTable(sNameField, _
                                                                            sNameTable, _
                                                                            lLength, _
                                                                            ISNUll)
                End If

                ' On failure the user sees a message box and the log gets the error, a tab and an
                ' abort line. The function then returns False without looking at the remaining
                ' variables or the table.
                If lLength < 0 Then
                    Common.MsgError("Ошибка при разборе поля " + _
                                    IMPORT_EXPORT_DATA.GetDescField(ItemWord.Name, sTable) + _
                                    " из файла " + FileName + vbCrLf + TypeData, Me.Text)

                    IMPORT_EXPORT_DATA.WriteError(Me.sw, "Ошибка при разборе поля " + _
                                                        IMPORT_EXPORT_DATA.GetDescField(ItemWord.Name, sTable) + _
                                                        " из файла " + FileName, TypeData)

                    IMPORT_EXPORT_DATA.WriteTab(Me.sw)
                    IMPORT_EXPORT_DATA.WriteString(Me.sw, "Загрузка/проверка информации из " + FileName + _
                                                                          " прервана.")
                    Exit Function
                End If


                ' ReDim Preserve grows the array by one element per entry, allocating a new array
                ' and copying the existing elements each time.
                iEl = iEl + 1
                ReDim Preserve arLoad_Document(iEl)

                ' NameField keeps the raw variable name with its prefix, while NameColumn and
                ' NameTable hold the split parts. Row 0 marks a value that lies outside the table.
                arLoad_Document(iEl).NameField = ItemWord.name.ToString
                arLoad_Document(iEl).NameColumn = sNameField
                arLoad_Document(iEl).NameTable = sNameTable
                arLoad_Document(iEl).Length = lLength
                arLoad_Document(iEl).Type = TypeData
                arLoad_Document(iEl).ISNull = ISNUll
                arLoad_Document(iEl).Value = ItemWord.value.ToString
                arLoad_Document(iEl).Row = 0
                ' The flags start False here and are overwritten in the final loop.
                arLoad_Document(iEl).PRExistInfoSchet = False
                arLoad_Document(iEl).PRExistInfoInPart = False
                arLoad_Document(iEl).PRExistInfoInPartBanks = False
                arLoad_Document(iEl).PRExistInfoPS = False
                arLoad_Document(iEl).PRExistInfoDogovor = False
                arLoad_Document(iEl).PRExistInfoRazresh = False
                arLoad_Document(iEl).PRExistInfoTransh = False
                arLoad_Document(iEl).PRExistInfoZaim = False
                arLoad_Document(iEl).PRExistInfoGraf_Plat = False
                arLoad_Document(iEl).PRExistInfoGraf_Vozvr = False
                arLoad_Document(iEl).LoadDoc = sTable

            End If
        Next

        ' iRwTbl is reused three times: as the Word table row index, as the row counter for the
        ' totals, and as the array index in the flag pass.
        Dim iRwTbl As Integer
        Dim iRwCur As Integer = 0
        Dim iCell As Integer = 0
        Dim PREx As Boolean = False
        Dim sValP As String = ""
        Dim sSumP As String = ""
        ' Sums SUMK over every non-blank row of the table.
        Dim dcTotal_SumK As Decimal = 0

        ' забиваем закладку таблицы (SPR_CONFIRM)
        For Each ItemBMWord In WordDoc.Bookmarks
            ' The bookmark name is compared case-insensitively, and only this bookmark is
            ' processed. If the document lacks it, iRwCur stays 0 and no table, header-copy or
            ' total entries are produced.
            If ItemBMWord.NAME.ToString.Trim.ToUpper = "bmTabSPR_CONFIRM".ToUpper Then
                ' Selecting the bookmark moves Word's selection so that the table containing it
                ' can be reached through Selection.Tables.
                WordDoc.Bookmarks("bmTabSPR_CONFIRM").Select()

                ' Word collections are 1-based, so Item(1) is the first table in the selection;
                ' the Rows, Columns and Cell indexes below are 1-based as well.
                Dim oTable As Object = WordApp.Selection.Tables.Item(1)
                iRwCur = 0
                ' Starting iCell before the first data row gives the first row with content number
                ' 1. Every later row with content moves iRwCur on by one, and rows whose cells are
                ' all blank take no number.
                iCell = 0

                ' Rows 1 to 4 are never read; data starts at row 5, and a table with fewer than 5
                ' rows produces no table entries.
                For iRwTbl = 5 To oTable.Rows.Count

                    ' First scan: a row counts as present if any cell still has non-blank text
                    ' after system symbols are removed.
                    PREx = False

                    For iNC As Integer = 1 To oTable.Columns.Count
                        '--- удаляем спец-символы ---
                        dt_s = DeleteSystemSymbol(oTable.Cell(iRwTbl, iNC).Range.Text, False)

                        If dt_s.Trim.Length > 0 Then
                            PREx = True

                        End If

                    Next

                    ' The second scan over the same row builds the entries. Columns are visited in
                    ' order, so columns 4 and 5 store the payment currency and sum before columns
                    ' 6 and 7 need them as fallbacks.
                    If PREx Then
                        For iNC As Integer = 1 To oTable.Columns.Count
                            '--- удаляем спец-символы ---
                            dt_s = DeleteSystemSymbol(oTable.Cell(iRwTbl, iNC).Range.Text, False)

                            '--- Заполняем таблицу ---
                            If iCell <> iRwTbl Then
                                iRwCur = iRwCur + 1
                                iCell = iRwTbl
                            End If


                            ' Any column past the ninth keeps this empty field name and is still
                            ' passed to the type lookup below.
                            sNameField = ""

                            ' Fields are chosen purely by column position, so a Word table with
                            ' its columns reordered would store values under the wrong fields.
                            Select Case iNC

                                Case 1
                                    '--- D_DOC - дата ввода товаров на территорию
                                    sNameField = "D_DOC"

                                Case 2
                                    '--- KODD - Код таможенного поста
                                    sNameField = "KODD"

                                Case 3
                                    '--- N_GTD - Номер таможенной декларации
                                    sNameField = "N_GTD"

                                Case 4
                                    '--- VALP - Валюта платежного поручения
                                    sNameField = "VALP"
                                    ' Kept for column 6 of the same row. It is reassigned on every
                                    ' processed row, so a previous row's currency is never carried
                                    ' over.
                                    sValP = dt_s

                                Case 5
                                    '--- SUMP - Сумма платежного поручения
                                    sNameField = "SUMP"
                                    sSumP = dt_s

                                Case 6
                                    '--- VALK - Валюта подтверждения (валюта корешка)
                                    sNameField = "VALK"
                                    ' A blank confirmation currency takes the payment currency
                                    ' from column 4 of the same row.
                                    If dt_s.TrimStart.Length = 0 Then
                                        dt_s = sValP
                                    End If
                                Case 7
                                    '--- SUMK - Сумма подтверждения (сумма корешка)
                                    sNameField = "SUMK"
                                    ' A blank confirmation sum takes the payment sum from column
                                    ' 5, so the stored value and the running total both use it.
                                    If dt_s.Trim.Length = 0 Then
                                        dt_s = sSumP
                                    End If

                                Case 8
                                    '--- KOR - Коронный
                                    sNameField = "KOR"

                                Case 9
                                    '--- DIRECTION - Поступление 1, расход 0
                                    sNameField = "DIRECTION"

                            End Select

                            ' The total is taken after the blank-cell defaults above, so a row
                            ' with SUMP 100 and an empty SUMK adds 100. Text that CDec cannot
                            ' convert aborts the whole file with a message.
                            If sNameField = "SUMK" And dt_s.Trim.Length > 0 Then
                                Try
                                    ' FormatSumAfterWord prepares the cell text before CDec
                                    ' converts it. CDec follows the current culture's number
                                    ' format, so separators in the text must match it.
                                    dcTotal_SumK = dcTotal_SumK + CDec(IMPORT_EXPORT_DATA.FormatSumAfterWord(dt_s))
                                Catch ex As System.Exception
                                    Common.MsgError("Ошибка при разборе поля " + IMPORT_EXPORT_DATA.GetDescField(sNameField, sTable) + " из файла " + FileName + vbCrLf + ex.Message, Me.Text)
                                    IMPORT_EXPORT_DATA.WriteError(Me.sw, "Ошибка при разборе поля " + IMPORT_EXPORT_DATA.GetDescField(sNameField, sTable) + " из файла " + FileName, ex.Message)
                                    IMPORT_EXPORT_DATA.WriteTab(Me.sw)
                                    IMPORT_EXPORT_DATA.WriteString(Me.sw, "Загрузка/проверка информации из " + FileName + " прервана.")
                                    Exit Function
                                End Try
                            End If

                            ' Every table cell entry is stored against sTable, whatever its
                            ' column.
                            sNameTable = sTable
                            TypeData = IMPORT_EXPORT_DATA.GetTypeCurItemFromDBTable(sNameField, _
                                                                                    sNameTable, _
                                                                                    lLength, _
                                                                                    ISNUll)

                            If lLength < 0 Then
                                Common.MsgError("Ошибка при разборе поля " + _
                                                IMPORT_EXPORT_DATA.GetDescField(sNameField, sNameTable) + _
                                                " из файла " + FileName + vbCrLf + TypeData, Me.Text)

                                IMPORT_EXPORT_DATA.WriteError(Me.sw, "Ошибка при разборе поля " + _
                                                                    IMPORT_EXPORT_DATA.GetDescField(sNameField, sNameTable) + _
                                                                    " из файла " + FileName, TypeData)

                                IMPORT_EXPORT_DATA.WriteTab(Me.sw)
                                IMPORT_EXPORT_DATA.WriteString(Me.sw, "Загрузка/проверка информации из " + FileName + _
                                                                                      " прервана.")
                                Exit Function
                            End If


                            iEl = iEl + 1
                            ReDim Preserve arLoad_Document(iEl)

                            ' Cell entries get a built name of sTable plus "__" plus the column.
                            ' For example, with sTable "SPR_CONFIRM", column 3 becomes
                            ' "SPR_CONFIRM__N_GTD".
                            arLoad_Document(iEl).NameField = sNameTable + "__" + sNameField
                            arLoad_Document(iEl).NameColumn = sNameField
                            arLoad_Document(iEl).NameTable = sNameTable
                            arLoad_Document(iEl).Length = lLength
                            arLoad_Document(iEl).Type = TypeData
                            arLoad_Document(iEl).ISNull = ISNUll
                            arLoad_Document(iEl).Value = dt_s
                            ' Row holds the sequential number of the non-blank row, not the Word
                            ' table row index.
                            arLoad_Document(iEl).Row = iRwCur
                            arLoad_Document(iEl).PRExistInfoSchet = False
                            arLoad_Document(iEl).PRExistInfoInPart = False
                            arLoad_Document(iEl).PRExistInfoInPartBanks = False
                            arLoad_Document(iEl).PRExistInfoPS = False
                            arLoad_Document(iEl).PRExistInfoDogovor = False
                            arLoad_Document(iEl).PRExistInfoRazresh = False
                            arLoad_Document(iEl).PRExistInfoTransh = False
                            arLoad_Document(iEl).PRExistInfoZaim = False
                            arLoad_Document(iEl).PRExistInfoGraf_Plat = False
                            arLoad_Document(iEl).PRExistInfoGraf_Vozvr = False
                            arLoad_Document(iEl).LoadDoc = sTable


                        Next

                        '--- заполняем переменные шапки в массив ---
                        For Each ItemWord In WordDoc.Variables

                            ' This pass runs again for each non-blank row, so every SPR_CONFIRM
                            ' header variable is copied once per row with that row's number.
                            ' lLength is reset so each variable starts from 0 before its branch
                            ' sets it.
                            lLength = 0

                            If ItemWord.name.ToString.Trim.IndexOf("__") <= 0 Then
                                sNameTable = sTable
                                sNameField = ItemWord.Name.ToString.Trim
                            Else
                                sNameTable = ItemWord.Name.ToString.Trim.Substring(0, ItemWord.Name.ToString.Trim.IndexOf("__"))
                                sNameField = ItemWord.Name.ToString.Trim.Substring(ItemWord.Name.ToString.Trim.IndexOf("__") + 2, _
                                                                      ItemWord.Name.ToString.Trim.Length - _
                                                                      (ItemWord.Name.ToString.Trim.IndexOf("__") + 2))
                            End If

                            ' Only variables whose table resolves to SPR_CONFIRM are copied here,
                            ' which is exactly the set the first pass skipped.
                            If sNameTable = "SPR_CONFIRM" Then
                                Dim sValue As String = ""
                                sValue = ItemWord.value.ToString

                                ' Five fields get fixed nullable varchar metadata and are
                                ' redirected to sTable instead of being looked up.
                                Select Case sNameField
                                    Case "DOL_UPOLNOMR1"
                                        TypeData = "varchar"
                                        lLength = 100
                                        ISNUll = "1"
                                        sNameField = "DOL_UPOLNOMR1"
                                        sNameTable = sTable

                                    Case "DOL_UPOLNOMR2"
                                        TypeData = "varchar"
                                        lLength = 100
                                        ISNUll = "1"
                                        sNameField = "DOL_UPOLNOMR2"
                                        sNameTable = sTable

                                    Case "FIO_UPOLNOMR1"
                                        TypeData = "varchar"
                                        lLength = 100
                                        ISNUll = "1"
                                        sNameField = "FIO_UPOLNOMR1"
                                        sNameTable = sTable

                                    Case "FIO_UPOLNOMR2"
                                        TypeData = "varchar"
                                        lLength = 100
                                        ISNUll = "1"
                                        sNameField = "FIO_UPOLNOMR2"
                                        sNameTable = sTable

                                    Case "U_ISB_ID"
                                        TypeData = "varchar"
                                        lLength = 40
                                        ISNUll = "1"
                                        sNameField = "U_ISB_ID"
                                        sNameTable = sTable
                                        ' A non-blank U_ISB_ID gets the row number appended, so
                                        ' "X" on row 2 becomes "X2" and the value differs per row.
                                        ' A blank one stays blank.
                                        If sValue.Trim.Length > 0 Then
                                            sValue += CStr(iRwCur)
                                        End If

                                    ' Other SPR_CONFIRM variables keep table SPR_CONFIRM and take
                                    ' their metadata from the lookup.
                                    Case Else
                                        TypeData = IMPORT_EXPORT_DATA.GetTypeCurItemFromDBTable(sNameField, _
                                                                                                sNameTable, _
                                                                                                lLength, _
                                                                                                ISNUll)
                                End Select

                                ' A failure here reports the raw variable name through
                                ' GetDescField with sTable, then aborts like the other checks.
                                If lLength < 0 Then
                                    Common.MsgError("Ошибка при разборе поля " + _
                                                    IMPORT_EXPORT_DATA.GetDescField(ItemWord.Name, sTable) + _
                                                    " из файла " + FileName + vbCrLf + TypeData, Me.Text)

                                    IMPORT_EXPORT_DATA.WriteError(Me.sw, "Ошибка при разборе поля " + _
                                                                        IMPORT_EXPORT_DATA.GetDescField(ItemWord.Name, sTable) + _
                                                                        " из файла " + FileName, TypeData)

                                    IMPORT_EXPORT_DATA.WriteTab(Me.sw)
                                    IMPORT_EXPORT_DATA.WriteString(Me.sw, "Загрузка/проверка информации из " + FileName + _
                                                                                          " прервана.")
                                    Exit Function
                                End If

                                iEl = iEl + 1
                                ReDim Preserve arLoad_Document(iEl)

                                arLoad_Document(iEl).NameField = ItemWord.name.ToString
                                arLoad_Document(iEl).NameColumn = sNameField
                                arLoad_Document(iEl).NameTable = sNameTable
                                arLoad_Document(iEl).Length = lLength
                                arLoad_Document(iEl).Type = TypeData
                                arLoad_Document(iEl).ISNull = ISNUll
                                ' sValue is stored rather than the raw variable value, so the
                                ' U_ISB_ID row suffix is kept.
                                arLoad_Document(iEl).Value = sValue
                                arLoad_Document(iEl).Row = iRwCur
                                arLoad_Document(iEl).PRExistInfoSchet = False
                                arLoad_Document(iEl).PRExistInfoInPart = False
                                arLoad_Document(iEl).PRExistInfoInPartBanks = False
                                arLoad_Document(iEl).PRExistInfoPS = False
                                arLoad_Document(iEl).PRExistInfoDogovor = False
                                arLoad_Document(iEl).PRExistInfoRazresh = False
                                arLoad_Document(iEl).PRExistInfoTransh = False
                                arLoad_Document(iEl).PRExistInfoZaim = False
                                arLoad_Document(iEl).PRExistInfoGraf_Plat = False
                                arLoad_Document(iEl).PRExistInfoGraf_Vozvr = False
                                arLoad_Document(iEl).LoadDoc = sTable

                            End If

                        Next

                        ' Three int placeholders, PD_ID, SPR_ID and NPP, follow for each row; each
                        ' is not null, length 20 and valued "0". A nine-column row therefore
                        ' contributes nine cell entries, its header copies and these three.
                        iEl = iEl + 1

                        ' The table here is the literal "SPR_CONFIRM" rather than sTable, while
                        ' LoadDoc still takes sTable.
                        sNameTable = "SPR_CONFIRM"

                        ReDim Preserve arLoad_Document(iEl)
                        arLoad_Document(iEl).NameField = "PD_ID"
                        arLoad_Document(iEl).NameColumn = "PD_ID"
                        arLoad_Document(iEl).NameTable = sNameTable
                        arLoad_Document(iEl).Length = 20
                        arLoad_Document(iEl).Type = "int"
                        arLoad_Document(iEl).ISNull = CStr(0)
                        arLoad_Document(iEl).Value = "0"
                        arLoad_Document(iEl).Row = iRwCur
                        arLoad_Document(iEl).PRExistInfoSchet = False
                        arLoad_Document(iEl).PRExistInfoInPart = False
                        arLoad_Document(iEl).PRExistInfoInPartBanks = False
                        arLoad_Document(iEl).PRExistInfoPS = False
                        arLoad_Document(iEl).PRExistInfoDogovor = False
                        arLoad_Document(iEl).PRExistInfoRazresh = False
                        arLoad_Document(iEl).PRExistInfoTransh = False
                        arLoad_Document(iEl).PRExistInfoZaim = False
                        arLoad_Document(iEl).PRExistInfoGraf_Plat = False
                        arLoad_Document(iEl).PRExistInfoGraf_Vozvr = False
                        arLoad_Document(iEl).LoadDoc = sTable


                        iEl = iEl + 1

                        ReDim Preserve arLoad_Document(iEl)
                        arLoad_Document(iEl).NameField = "SPR_ID"
                        arLoad_Document(iEl).NameColumn = "SPR_ID"
                        arLoad_Document(iEl).NameTable = sNameTable
                        arLoad_Document(iEl).Length = 20
                        arLoad_Document(iEl).Type = "int"
                        arLoad_Document(iEl).ISNull = CStr(0)
                        arLoad_Document(iEl).Value = "0"
                        arLoad_Document(iEl).Row = iRwCur
                        arLoad_Document(iEl).PRExistInfoSchet = False
                        arLoad_Document(iEl).PRExistInfoInPart = False
                        arLoad_Document(iEl).PRExistInfoInPartBanks = False
                        arLoad_Document(iEl).PRExistInfoPS = False
                        arLoad_Document(iEl).PRExistInfoDogovor = False
                        arLoad_Document(iEl).PRExistInfoRazresh = False
                        arLoad_Document(iEl).PRExistInfoTransh = False
                        arLoad_Document(iEl).PRExistInfoZaim = False
                        arLoad_Document(iEl).PRExistInfoGraf_Plat = False
                        arLoad_Document(iEl).PRExistInfoGraf_Vozvr = False
                        arLoad_Document(iEl).LoadDoc = sTable

                        iEl = iEl + 1

                        ReDim Preserve arLoad_Document(iEl)
                        arLoad_Document(iEl).NameField = "NPP"
                        arLoad_Document(iEl).NameColumn = "NPP"
                        arLoad_Document(iEl).NameTable = sNameTable
                        arLoad_Document(iEl).Length = 20
                        arLoad_Document(iEl).Type = "int"
                        arLoad_Document(iEl).ISNull = CStr(0)
                        arLoad_Document(iEl).Value = "0"
                        arLoad_Document(iEl).Row = iRwCur
                        arLoad_Document(iEl).PRExistInfoSchet = False
                        arLoad_Document(iEl).PRExistInfoInPart = False
                        arLoad_Document(iEl).PRExistInfoInPartBanks = False
                        arLoad_Document(iEl).PRExistInfoPS = False
                        arLoad_Document(iEl).PRExistInfoDogovor = False
                        arLoad_Document(iEl).PRExistInfoRazresh = False
                        arLoad_Document(iEl).PRExistInfoTransh = False
                        arLoad_Document(iEl).PRExistInfoZaim = False
                        arLoad_Document(iEl).PRExistInfoGraf_Plat = False
                        arLoad_Document(iEl).PRExistInfoGraf_Vozvr = False
                        arLoad_Document(iEl).LoadDoc = sTable


                    End If

                Next

            End If

        Next

        ' After all rows, one total entry per numbered row is added under table DOP_INFO, each
        ' holding the same grand total. SUMK values 100 and 50 give 150 on both row 1 and row 2. A
        ' total of zero or less adds nothing, and with no rows the loop does not run.
        For iRwTbl = 1 To iRwCur
            If dcTotal_SumK > 0 Then

                iEl = iEl + 1

                ReDim Preserve arLoad_Document(iEl)
                arLoad_Document(iEl).NameField = "SPR_CONFIRM__TOTAL_SUMK"
                arLoad_Document(iEl).NameColumn = "SPR_CONFIRM__TOTAL_SUMK"
                arLoad_Document(iEl).NameTable = "DOP_INFO"
                arLoad_Document(iEl).Length = 20
                arLoad_Document(iEl).Type = "decimal"
                arLoad_Document(iEl).ISNull = CStr(0)
                ' ToString uses the current culture, so the decimal separator in the stored text
                ' follows the machine settings.
                arLoad_Document(iEl).Value = dcTotal_SumK.ToString
                arLoad_Document(iEl).Row = iRwTbl
                arLoad_Document(iEl).PRExistInfoSchet = False
                arLoad_Document(iEl).PRExistInfoInPart = False
                arLoad_Document(iEl).PRExistInfoInPartBanks = False
                arLoad_Document(iEl).PRExistInfoPS = False
                arLoad_Document(iEl).PRExistInfoDogovor = False
                arLoad_Document(iEl).PRExistInfoRazresh = False
                arLoad_Document(iEl).PRExistInfoTransh = False
                arLoad_Document(iEl).PRExistInfoZaim = False
                arLoad_Document(iEl).PRExistInfoGraf_Plat = False
                arLoad_Document(iEl).PRExistInfoGraf_Vozvr = False
                arLoad_Document(iEl).LoadDoc = sTable

            End If
        Next

        '--- По данным блокировкам производим проверки на наличие инфы по счетам ---
        ' На текущий момент времени поскольку счета по шаблону формируем отдельно, 
        ' то проверять ничего не надо
        For iRwTbl = 0 To iEl
            ' Flags are applied only after every entry exists, so a PS variable seen anywhere
            ' marks all entries, including those added before it. With iEl at -1 this loop is
            ' skipped and the default element stays unchanged.
            arLoad_Document(iRwTbl).PRExistInfoSchet = PRExistInfoSchet
            arLoad_Document(iRwTbl).PRExistInfoInPart = PRExistInfoInPart
            arLoad_Document(iRwTbl).PRExistInfoInPartBanks = PRExistInfoInPartBanks
            arLoad_Document(iRwTbl).PRExistInfoPS = PRExistInfoPS
            arLoad_Document(iRwTbl).PRExistInfoDogovor = PRExistInfoDogovor
            arLoad_Document(iRwTbl).PRExistInfoRazresh = PRExistInfoRazresh
            arLoad_Document(iRwTbl).PRExistInfoTransh = PRExistInfoTransh
            arLoad_Document(iRwTbl).PRExistInfoZaim = PRExistInfoZaim
            arLoad_Document(iRwTbl).PRExistInfoGraf_Plat = PRExistInfoGraf_Plat
            arLoad_Document(iRwTbl).PRExistInfoGraf_Vozvr = PRExistInfoGraf_Vozvr
        Next


        ' Reached only when every lookup and every sum conversion has succeeded.
        FillArrayFieldsSPR_CONFIRM = True

    End Function
#End Region

End Class
