' Builds a flat list of field descriptors (table, column, SQL type, length, nullability, value,
' row number) from a Word document driven through late-bound automation, for loading or checking
' against the database. Document variables give header-level fields with row 0. The table under
' the bmTabSPR bookmark gives detail rows numbered from 1, and each such row also gets copies of
' the variables belonging to sTable plus three integer SPR_RUB keys set to 0. Types come from
' IMPORT_EXPORT_DATA.GetTypeCurItemFromDBTable except for a few columns fixed in code; a negative
' length from any lookup is logged to the form's writer sw and ends the parse with False.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Security.AccessControl
Imports System.Security.Cryptography
Imports System.Web
Imports System.Windows


Imports ClosedXML.Excel
Imports System.Drawing

Partial Public Class FrmLoadWord
    Inherits Form


#Region " Функции разбора документа "

    ''' <summary>
    ''' arLoad_Document is rebuilt, not appended to: it is reset to one element and then grown one
    ''' entry at a time with ReDim Preserve, with k always indexing the last filled entry. If
    ''' nothing is added, the caller still receives a one-element array holding a default entry
    ''' while k stays -1. On an early False the array keeps whatever was added before the failing
    ''' field.
    ''' </summary>
    Private Function FillArrayFieldsSPR_RUB(WordApp As Object, WordDoc As Object, FileName As String, ByRef arLoad_Document As IMPORT_EXPORT_DATA.strLoad_Document(), sTable As String) As Boolean

        Dim NameTypeArrayField As String = ""
        Dim NameColumnArrayField As String = ""
        Dim NameTableArrayField As String = ""
        Dim LengthArrayField As Integer = 0
        Dim sISNULL As String = ""
        Dim ItemField
        Dim k As Integer = -1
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


        FillArrayFieldsSPR_RUB = False
        ReDim arLoad_Document(0)
        k = -1

        ' First pass: every document variable not owned by SPR_RUB or SYSTEM becomes a header
        ' entry with Row 0, independent of the table rows read later.
        For Each ItemField In WordDoc.Variables
            ' A name is split at its first "__" into table and column, so "SCHET__NUM" gives table
            ' SCHET and column NUM. A name without "__", or one starting with it (IndexOf returns
            ' 0), keeps the whole trimmed name as the column and takes sTable as its table.
            If ItemField.name.ToString.Trim.IndexOf("__") <= 0 Then
                NameTableArrayField = sTable
                NameColumnArrayField = ItemField.Name.ToString.Trim
            Else
                NameTableArrayField = ItemField.Name.ToString.Trim.Substring(0, ItemField.Name.ToString.Trim.IndexOf("__"))
                NameColumnArrayField = ItemField.Name.ToString.Trim.Substring(ItemField.Name.ToString.Trim.IndexOf("__") + 2, ItemField.Name.ToString.Trim.Length - (ItemField.Name.ToString.Trim.IndexOf("__") + 2))
            End If

            ' Unprefixed variables resolve to sTable, so when sTable itself is SPR_RUB or SYSTEM
            ' they are skipped here too; variables of sTable are instead copied per table row in
            ' the second variable pass.
            If NameTableArrayField <> "SPR_RUB" And NameTableArrayField <> "SYSTEM" Then

                ' A single SCHET-prefixed variable is enough to mark the whole result; the flag is
                ' copied onto every entry only at the end, after the table rows have been
                ' appended.
                If NameTableArrayField = "SCHET" Then
                    PRExistInfoSchet = True
                End If

                ' TELEX bypasses the database lookup, gets a fixed varchar(40) not-null
                ' description and is moved to table RESIDENTS whatever prefix the variable had.
                If NameColumnArrayField = "TELEX" Then

                    NameTypeArrayField = "varchar"
                    LengthArrayField = 40
                    sISNULL = "0"
                    NameColumnArrayField = "TELEX"
                    NameTableArrayField = "RESIDENTS"
                Else
                    NameTypeArrayField = IMPORT_EXPORT_DATA.GetTypeCurItemFromDBTable(NameColumnArrayField, NameTableArrayField, LengthArrayField, sISNULL)
                End If
                ' The lookup signals failure through a negative length, and its returned string is
                ' then used as the error detail in both the message box and the log.
                If LengthArrayField < 0 Then
                    Common.MsgError("Ошибка при разборе поля " & IMPORT_EXPORT_DATA.GetDescField(ItemField.Name, sTable) & " из файла " & FileName & vbCrLf & NameTypeArrayField, Text)
                    IMPORT_EXPORT_DATA.WriteError(sw, "Ошибка при разборе поля " & IMPORT_EXPORT_DATA.GetDescField(ItemField.Name, sTable) & " из файла " & FileName, NameTypeArrayField)
                    IMPORT_EXPORT_DATA.WriteTab(sw)
                    IMPORT_EXPORT_DATA.WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                    Return False
                End If

                ' Each entry is added by growing the array by one, so the array length always
                ' equals k + 1 after an append.
                k += 1
                ReDim Preserve arLoad_Document(k)
                ' NameField keeps the untrimmed variable name, while table and column were derived
                ' from the trimmed one.
                arLoad_Document(k).NameField = ItemField.name.ToString
                arLoad_Document(k).NameColumn = NameColumnArrayField
                arLoad_Document(k).NameTable = NameTableArrayField
                arLoad_Document(k).Length = LengthArrayField
                arLoad_Document(k).Type = NameTypeArrayField
                arLoad_Document(k).ISNull = sISNULL
                arLoad_Document(k).Value = ItemField.value.ToString
                arLoad_Document(k).Row = 0
                ' The per-entry flags start as False and are all overwritten by the final loop, so
                ' setting them here only fills the slots.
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

        Dim TextItem As String = ""
        Dim iRow As Integer = 0
        Dim iRow_Old As Integer = 0

        Dim PRExistInfo As Boolean = False
        Dim Sum_Rub As String = ""

        ' Second pass: only a bookmark whose name matches bmTabSPR regardless of case is used; its
        ' first table supplies one group of entries per filled row.
        For Each ItemField In WordDoc.Bookmarks
            If ItemField.NAME.ToString.Trim.ToUpper = "bmTabSPR".ToUpper Then
                'если есть закладка bmTabSPR в шаблонах рашифровок по счетам, то заполним информацией по счетам
                WordDoc.Bookmarks("bmTabSPR").Select()
                ' Selecting the bookmark moves Word's selection, and the table is taken from that
                ' selection, so the Select call must stay before this line.
                Dim MyTable = WordApp.Selection.Tables.Item(1)
                iRow = 0
                iRow_Old = 0

                ' Rows 1 to 4 are never read; data is taken from row 5 onward, and a table with
                ' fewer than 5 rows adds nothing.
                For jj As Integer = 5 To MyTable.Rows.Count

                    ' A row counts as filled when at least one cell has non-blank text after
                    ' DeleteSystemSymbol; fully blank rows add no entries and do not advance iRow.
                    PRExistInfo = False
                    For i As Integer = 1 To MyTable.Columns.Count
                        TextItem = DeleteSystemSymbol(MyTable.Cell(jj, i).Range.Text, False)

                        If TextItem.Trim.Length > 0 Then
                            PRExistInfo = True
                        End If
                    Next

                    If PRExistInfo Then
                        'заполняем массив полей
                        For i As Integer = 1 To MyTable.Columns.Count
                            TextItem = DeleteSystemSymbol(MyTable.Cell(jj, i).Range.Text, False)

                            ' iRow starts at 0, so the first filled row is numbered 1 and each
                            ' later filled row adds one. For example, filled rows 6 and 9 get 1
                            ' and 2.
                            If iRow_Old <> jj Then
                                iRow += 1
                                iRow_Old = jj
                            End If

                            ' Table and column are reset for every cell, so a column index above 6
                            ' keeps an empty column name and its lookup is made with that empty
                            ' name against sTable.
                            NameTableArrayField = sTable
                            NameColumnArrayField = ""
                            Select Case i
                                Case 1 'ZACH
                                    NameColumnArrayField = "D_ZACH"
                                Case 2 'KODOP
                                    NameColumnArrayField = "KODOP"
                                Case 3 'SUM_RUB
                                    NameColumnArrayField = "SUM_RUB"
                                    ' The SUM_RUB text is kept because column 5 of the same row is
                                    ' processed later and may need it.
                                    Sum_Rub = TextItem
                                Case 4 'VALK
                                    NameColumnArrayField = "VALK"
                                    ' A blank VALK cell is stored as "643". For example, a row
                                    ' with SUM_RUB "1000" and blank VALK and SUM_VALK cells yields
                                    ' VALK "643" and SUM_VALK "1000".
                                    If TextItem.TrimStart().Length = 0 Then
                                        TextItem = "643"
                                    End If
                                Case 5 'SUM_VALK
                                    NameColumnArrayField = "SUM_VALK"
                                    ' A blank SUM_VALK copies the SUM_RUB text read from column 3
                                    ' of the same row, which works only because the cells are
                                    ' walked left to right.
                                    If TextItem.Trim.Length = 0 Then
                                        TextItem = Sum_Rub
                                    End If
                                Case 6 'N_PS
                                    ' Column 6 is the only cell assigned to a table other than
                                    ' sTable, so its entry is typed and named against PS.
                                    NameTableArrayField = "PS"
                                    NameColumnArrayField = "N_PS"
                            End Select

                            NameTypeArrayField = IMPORT_EXPORT_DATA.GetTypeCurItemFromDBTable(NameColumnArrayField, NameTableArrayField, LengthArrayField, sISNULL)
                            If LengthArrayField < 0 Then
                                Common.MsgError("Ошибка при разборе поля " & IMPORT_EXPORT_DATA.GetDescField(NameColumnArrayField, NameTableArrayField) & " из файла " & FileName & vbCrLf & NameTypeArrayField, Text)
                                IMPORT_EXPORT_DATA.WriteError(sw, "Ошибка при разборе поля " & IMPORT_EXPORT_DATA.GetDescField(NameColumnArrayField, NameTableArrayField) & " из файла " & FileName, NameTypeArrayField)
                                IMPORT_EXPORT_DATA.WriteTab(sw)
                                IMPORT_EXPORT_DATA.WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                                Return False
                            End If

                            k += 1
                            ReDim Preserve arLoad_Document(k)
                            ' NameField is rebuilt in the same "TABLE__COLUMN" form that the
                            ' variable names use, e.g. "PS__N_PS" for column 6.
                            arLoad_Document(k).NameField = NameTableArrayField & "__" & NameColumnArrayField
                            arLoad_Document(k).NameColumn = NameColumnArrayField
                            arLoad_Document(k).NameTable = NameTableArrayField
                            arLoad_Document(k).Length = LengthArrayField
                            arLoad_Document(k).Type = NameTypeArrayField
                            arLoad_Document(k).ISNull = sISNULL
                            arLoad_Document(k).Value = TextItem
                            ' All cells of one filled row share the same Row number, which ties
                            ' them to the variable copies and key entries appended next with that
                            ' same number.
                            arLoad_Document(k).Row = iRow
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
                        Next

                        ' For every filled row the document variables are scanned again, so each
                        ' variable of sTable is repeated once per row with that row's number;
                        ' three filled rows give three copies.
                        For Each ItemField1 In WordDoc.Variables
                            ' Length is cleared before each variable, so the negative-length check
                            ' below reflects only this variable's own fixed values or lookup.
                            LengthArrayField = 0
                            If ItemField1.name.ToString.Trim.IndexOf("__") <= 0 Then
                                NameTableArrayField = sTable
                                NameColumnArrayField = ItemField1.Name.ToString.Trim
                            Else
                                NameTableArrayField = ItemField1.Name.ToString.Trim.Substring(0, ItemField1.Name.ToString.Trim.IndexOf("__"))
                                NameColumnArrayField = ItemField1.Name.ToString.Trim.Substring(ItemField1.Name.ToString.Trim.IndexOf("__") + 2, ItemField1.Name.ToString.Trim.Length - (ItemField1.Name.ToString.Trim.IndexOf("__") + 2))
                            End If

                            ' Only variables that resolve to sTable are copied; prefixed variables
                            ' of other tables appear once, in the first pass, with Row 0.
                            If NameTableArrayField = sTable Then
                                ' Despite its name, this holds the value of whichever variable is
                                ' being processed, and it becomes the entry's Value.
                                Dim Sum_Rub_Source As String = ItemField1.value.ToString
                                ' These signer columns get a fixed nullable varchar(100)
                                ' description instead of a database lookup.
                                If NameColumnArrayField = "DOL_UPOLNOMR1" Then
                                    NameTypeArrayField = "varchar"
                                    LengthArrayField = 100
                                    sISNULL = "1"
                                    NameColumnArrayField = "DOL_UPOLNOMR1"
                                    NameTableArrayField = sTable
                                ElseIf NameColumnArrayField = "DOL_UPOLNOMR2" Then
                                    NameTypeArrayField = "varchar"
                                    LengthArrayField = 100
                                    sISNULL = "1"
                                    NameColumnArrayField = "DOL_UPOLNOMR2"
                                    NameTableArrayField = sTable
                                ElseIf NameColumnArrayField = "FIO_UPOLNOMR1" Then
                                    NameTypeArrayField = "varchar"
                                    LengthArrayField = 100
                                    sISNULL = "1"
                                    NameColumnArrayField = "FIO_UPOLNOMR1"
                                    NameTableArrayField = sTable
                                ElseIf NameColumnArrayField = "FIO_UPOLNOMR2" Then
                                    NameTypeArrayField = "varchar"
                                    LengthArrayField = 100
                                    sISNULL = "1"
                                    NameColumnArrayField = "FIO_UPOLNOMR2"
                                    NameTableArrayField = sTable
                                ElseIf NameColumnArrayField = "U_ISB_ID" Then
                                    NameTypeArrayField = "varchar"
                                    LengthArrayField = 20
                                    sISNULL = "1"
                                    NameColumnArrayField = "U_ISB_ID"
                                    NameTableArrayField = sTable
                                    ' A non-blank U_ISB_ID gets the row number appended as text,
                                    ' so value "ABC" becomes "ABC1" on row 1 and "ABC2" on row 2,
                                    ' giving each row a distinct value; a blank one stays blank.
                                    If Sum_Rub_Source.Trim.Length > 0 Then
                                        Sum_Rub_Source &= iRow
                                    End If
                                Else
                                    NameTypeArrayField = IMPORT_EXPORT_DATA.GetTypeCurItemFromDBTable(NameColumnArrayField, NameTableArrayField, LengthArrayField, sISNULL)
                                End If
                                ' Error text here is built from the variable's full name, as in
                                ' the first pass, not from the split column and table.
                                If LengthArrayField < 0 Then
                                    Common.MsgError("Ошибка при разборе поля " & IMPORT_EXPORT_DATA.GetDescField(ItemField1.Name, sTable) & " из файла " & FileName & vbCrLf & NameTypeArrayField, Text)
                                    IMPORT_EXPORT_DATA.WriteError(sw, "Ошибка при разборе поля " & IMPORT_EXPORT_DATA.GetDescField(ItemField1.Name, sTable) & " из файла " & FileName, NameTypeArrayField)
                                    IMPORT_EXPORT_DATA.WriteTab(sw)
                                    IMPORT_EXPORT_DATA.WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                                    Return False
                                End If

                                k += 1
                                ReDim Preserve arLoad_Document(k)
                                arLoad_Document(k).NameField = ItemField1.name.ToString
                                arLoad_Document(k).NameColumn = NameColumnArrayField
                                arLoad_Document(k).NameTable = NameTableArrayField
                                arLoad_Document(k).Length = LengthArrayField
                                arLoad_Document(k).Type = NameTypeArrayField
                                arLoad_Document(k).ISNull = sISNULL
                                arLoad_Document(k).Value = Sum_Rub_Source
                                arLoad_Document(k).Row = iRow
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
                        ' After each row's cells and variable copies, three integer keys of table
                        ' SPR_RUB are appended with value "0" and that row's number, whatever
                        ' sTable is.
                        NameTableArrayField = "SPR_RUB"
                        k += 1
                        ReDim Preserve arLoad_Document(k)
                        arLoad_Document(k).NameField = "PS_ID"
                        arLoad_Document(k).NameColumn = "PS_ID"
                        arLoad_Document(k).NameTable = NameTableArrayField
                        arLoad_Document(k).Length = 20
                        arLoad_Document(k).Type = "int"
                        arLoad_Document(k).ISNull = 0
                        ' The keys always start as "0" here, so every filled row gets its own
                        ' PS_ID, SPR_ID and NPP entries with the same starting value.
                        arLoad_Document(k).Value = "0"
                        arLoad_Document(k).Row = iRow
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

                        ' SPR_ID follows PS_ID, so each row's three key entries always appear in
                        ' the order PS_ID, SPR_ID, NPP.
                        k += 1
                        ReDim Preserve arLoad_Document(k)
                        arLoad_Document(k).NameField = "SPR_ID"
                        arLoad_Document(k).NameColumn = "SPR_ID"
                        arLoad_Document(k).NameTable = NameTableArrayField
                        arLoad_Document(k).Length = 20
                        arLoad_Document(k).Type = "int"
                        arLoad_Document(k).ISNull = 0
                        arLoad_Document(k).Value = "0"
                        arLoad_Document(k).Row = iRow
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

                        k += 1
                        ReDim Preserve arLoad_Document(k)
                        arLoad_Document(k).NameField = "NPP"
                        arLoad_Document(k).NameColumn = "NPP"
                        arLoad_Document(k).NameTable = NameTableArrayField
                        arLoad_Document(k).Length = 20
                        arLoad_Document(k).Type = "int"
                        arLoad_Document(k).ISNull = 0
                        arLoad_Document(k).Value = "0"
                        arLoad_Document(k).Row = iRow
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

            End If
        Next

        ' The document-wide flags are copied onto every entry from index 0 to k, header and row
        ' entries alike. Only PRExistInfoSchet can be True in this function; the other flags are
        ' never set and stay False.
        For i As Integer = 0 To k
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

        ' True is reached only when every field in both passes got a non-negative length from its
        ' lookup or fixed description.
        FillArrayFieldsSPR_RUB = True
    End Function

#End Region

End Class
