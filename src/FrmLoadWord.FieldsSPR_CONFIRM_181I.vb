' Turns a Word document's variables and two bookmarked tables into a flat array of field
' descriptors. Each descriptor holds a target table, column, type, length, default flag, value and
' table-row number. Variables outside the SPR_CONFIRM and SYSTEM groups are added first as row-0
' entries. The notes table under bmTabPRIM is then read into a row-to-note lookup, and only after
' that is the main table under bmTabSPR_CONFIRM walked, because its extra virtual column reads
' that lookup. Each filled main-table row yields its cell fields, a copy of every SPR_CONFIRM
' variable and four fixed entries, followed by per-row DOP_INFO totals and document-wide presence
' flags stamped on every entry.
Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.FileIO
Imports System.Xml
Imports BCCAS.Common
Imports BCCAS.IMPORT_EXPORT_DATA
Imports BCCAS.SELECT_SPRAV
Imports System.Data.SqlClient
Imports BCCAS.FaceFunctionVypData
Imports System.data
Imports System.Security.Cryptography
Imports ClosedXML.Excel
Partial Public Class FrmLoadWord
    Inherits System.Windows.Forms.Form

#Region "Заполнение полей класса в зависимости от имеющихся полей в Word-документе"

    'Заполнение полей класса в зависимости от имеющихся полей в Word-документе 
    Private Function FillArrayFieldsSPR_CONFIRM_181I(ByVal WordApp As Object, ByVal WordDoc As Object, ByVal FileName As String, ByRef arLoad_Document() As strLoad_Document, ByVal sTable As String) As Boolean
        ' The function reports success through its own name, which stays False until the last
        ' line, so every Exit Function on an error path returns False and may leave
        ' arLoad_Document partly filled. The array is reset to one element and numCurField starts
        ' at -1, so the first entry lands at index 0. A document that yields nothing returns True
        ' with one default element.
        FillArrayFieldsSPR_CONFIRM_181I = False
        Dim wdTypeField As String = ""
        Dim wdTable As String = ""
        Dim wdNameField As String = ""
        Dim wdLengthField As Integer = 0
        Dim wdDefault_Value As String = ""
        ReDim arLoad_Document(0)
        Dim numCurField As Integer = -1
        Dim objField As Object
        Dim objItemTable As Object
        ' Of these ten flags, only wdPRExistInfoPS can become True in this function; the other
        ' nine stay False and are still copied onto every entry by the final loop.
        Dim wdPRExistInfoSchet As Boolean = False
        Dim wdPRExistInfoInPart As Boolean = False
        Dim wdPRExistInfoInPartBanks As Boolean = False
        Dim wdPRExistInfoPS As Boolean = False
        Dim wdPRExistInfoDogovor As Boolean = False
        Dim wdPRExistInfoRazresh As Boolean = False
        Dim wdPRExistInfoTransh As Boolean = False
        Dim wdPRExistInfoZaim As Boolean = False
        Dim wdPRExistInfoGraf_Plat As Boolean = False
        Dim wdPRExistInfoGraf_Vozvr As Boolean = False
        'Переменные документа
        numCurField = -1
        Dim i As Integer
        Dim j As Integer
        Dim numShablon As Integer = 0
        Dim wdValue As String = ""
        Dim wdRow As Integer = 0
        ' Accumulates SUMK over all filled rows of the main table and is never reset per row.
        Dim wdTotalSumK As Decimal = 0
        ' Starts at -1 so the first note row is stored at index 0 of arPrim.
        Dim numPrim As Integer = -1
        Dim arPrim() As stPRIM = Nothing
        ' Variable names of the form TABLE__COLUMN are split at the first "__", so "PS__XYZ" gives
        ' table PS and column XYZ. IndexOf must be greater than 0, so a name with no "__", or one
        ' that begins with "__", is taken whole as the column and placed in sTable.
        For Each objField In WordDoc.Variables
            If objField.name.ToString.Trim().IndexOf("__") > 0 Then
                wdTable = objField.Name.ToString.Trim.Substring(0, objField.Name.ToString.Trim.IndexOf("__"))
                wdNameField = objField.Name.ToString.Trim.Substring(objField.Name.ToString.Trim.IndexOf("__") + 2, objField.Name.ToString.Trim.Length - (objField.Name.ToString.Trim.IndexOf("__") + 2))
            Else
                wdTable = sTable
                wdNameField = objField.Name.ToString.Trim
            End If
            ' SPR_CONFIRM variables are skipped here because they are added once per table row
            ' further down, and SYSTEM variables never become entries. An unprefixed variable is
            ' also skipped here when sTable itself is SPR_CONFIRM.
            If wdTable <> "SPR_CONFIRM" And
               wdTable <> "SYSTEM" Then
                If wdTable = "PS" Then
                    wdPRExistInfoPS = True
                End If
                ' TELEX gets a fixed varchar(40) description with default "0" and is routed to
                ' RESIDENTS whatever its prefix was, without a database lookup.
                If wdNameField = "TELEX" Then
                    wdTypeField = "varchar"
                    wdLengthField = 40
                    wdDefault_Value = "0"
                    wdNameField = "TELEX"
                    wdTable = "RESIDENTS"
                Else
                    ' After the call, wdLengthField and wdDefault_Value are read as the column's
                    ' length and default. A negative length means the column could not be
                    ' described, and the returned type text then serves as the error detail.
                    wdTypeField = GetTypeCurItemFromDBTable(wdNameField, wdTable, wdLengthField, wdDefault_Value)
                End If
                ' The first variable that cannot be described stops the whole load: a message box
                ' is shown, an error line, a tab and an abort note are written to sw, and False is
                ' returned.
                If wdLengthField < 0 Then
                    Common.MsgError("Ошибка при разборе поля " & GetDescField(objField.Name, sTable) & " из файла " & FileName & vbCrLf & wdTypeField, Me.Text)
                    WriteError(sw, "Ошибка при разборе поля " & GetDescField(objField.Name, sTable) & " из файла " & FileName, wdTypeField)
                    WriteTab(sw)
                    WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                    Exit Function
                End If

                'Добавление в массив arLoad_Document

                numCurField = numCurField + 1
                ' Header entries carry Row 0, which sets them apart from table entries numbered
                ' from 1. NameField keeps the variable's full original name, prefix included.
                ReDim Preserve arLoad_Document(numCurField)
                arLoad_Document(numCurField).NameField = objField.name.ToString()
                arLoad_Document(numCurField).NameColumn = wdNameField
                arLoad_Document(numCurField).NameTable = wdTable
                arLoad_Document(numCurField).Length = wdLengthField
                arLoad_Document(numCurField).Type = wdTypeField
                arLoad_Document(numCurField).ISNull = wdDefault_Value
                arLoad_Document(numCurField).Value = objField.value.ToString()
                arLoad_Document(numCurField).Row = 0

                ' Reset here and overwritten on every entry by the loop at the end of the
                ' function.
                arLoad_Document(numCurField).PRExistInfoSchet = False
                arLoad_Document(numCurField).PRExistInfoInPart = False
                arLoad_Document(numCurField).PRExistInfoInPartBanks = False
                arLoad_Document(numCurField).PRExistInfoPS = False
                arLoad_Document(numCurField).PRExistInfoDogovor = False
                arLoad_Document(numCurField).PRExistInfoRazresh = False
                arLoad_Document(numCurField).PRExistInfoTransh = False
                arLoad_Document(numCurField).PRExistInfoZaim = False
                arLoad_Document(numCurField).PRExistInfoGraf_Plat = False
                arLoad_Document(numCurField).PRExistInfoGraf_Vozvr = False
                arLoad_Document(numCurField).LoadDoc = sTable

            End If
        Next objField
        ' The sPrev values below carry text from earlier columns of a row to later columns of the
        ' same row for blank-cell fallbacks.
        Dim objCell As Object
        Dim nLastColNum As Integer
        Dim nHeaderColumn As String
        Dim nRowFound As Boolean = False
        Dim sPrevIDGTD As String = ""
        Dim sPrevValuta As String = ""
        Dim sPrevSum As String = ""
        Dim sPrevZaimSUMA As String = ""

        Dim num_Row2 As Integer
        Dim wdValue2 As String
        Dim wdValue3 As String
        Dim objItemTable2 As Object
        ' The notes table has to be read before the main table, since the main table's extra
        ' column looks notes up in arPrim. The bookmark name is compared case-insensitively.
        For Each objItemTable In WordDoc.Bookmarks
            If objItemTable.NAME.ToString.Trim.ToUpper = "bmTabPRIM".ToUpper Then
                ' Selecting the bookmark moves the Word selection, and Tables.Item(1) then takes
                ' the first table inside it, so the bookmark has to sit inside the notes table.
                WordDoc.Bookmarks("bmTabPRIM").Select()
                objItemTable2 = WordApp.Selection.Tables.Item(1)
                num_Row2 = objItemTable2.Rows.Count
                ' Row 1 is a header, so scanning starts at row 2 and runs to the table's row
                ' count.
                i = 2
                While i <= num_Row2
                    nRowFound = False
                    Dim num_Col2 As Integer = objItemTable2.Columns.Count
                    j = 1
                    ' A row counts as filled as soon as any cell has non-blank text after
                    ' DeleteSystemSymbol cleanup, and the scan stops at that cell. Only the
                    ' cleaned copy is tested; the raw text is assigned back to the cell.
                    While j <= num_Col2
                        objCell = objItemTable2.Cell(i, j)
                        wdValue2 = objCell.Range.Text
                        wdValue3 = DeleteSystemSymbol(wdValue2, False)
                        objCell.Range.Text = wdValue2
                        wdValue = wdValue3
                        If wdValue.Trim.Length > 0 Then
                            nRowFound = True
                            Exit While
                        End If
                        j = j + 1
                    End While

                    ' Column 1 becomes the lookup key and column 2 the note text, both cleaned.
                    ' Blank rows add nothing, and arPrim stays Nothing if no row is filled.
                    If nRowFound Then
                        numPrim = numPrim + 1
                        ReDim Preserve arPrim(numPrim)
                        With arPrim(numPrim)
                            objCell = objItemTable2.Cell(i, 1)
                            wdValue2 = objCell.Range.Text
                            wdValue3 = DeleteSystemSymbol(wdValue2, False)
                            objCell.Range.Text = wdValue2
                            .Row = wdValue3
                            objCell = objItemTable2.Cell(i, 2)
                            wdValue2 = objCell.Range.Text
                            wdValue3 = DeleteSystemSymbol(wdValue2, False)
                            objCell.Range.Text = wdValue2
                            .Prim = wdValue3
                        End With
                    End If

                    i = i + 1
                End While
            End If
        Next

        For Each objItemTable In WordDoc.Bookmarks
            If objItemTable.NAME.ToString.Trim.ToUpper = "bmTabSPR_CONFIRM".ToUpper Then
                ' The same selection step as for the notes table: the bookmark has to lie inside
                ' the main table for Tables.Item(1) to reach it.
                WordDoc.Bookmarks("bmTabSPR_CONFIRM").Select()
                objItemTable2 = WordApp.Selection.Tables.Item(1)
                ' Rows 1 to 4 are headers. wdRow starts at 0 and becomes 1 on the first non-empty
                ' row.
                wdRow = 0
                numShablon = 0
                num_Row2 = objItemTable2.Rows.Count
                i = 5
                While i <= num_Row2
                    nRowFound = False
                    Dim num_Col2 As Integer = objItemTable2.Columns.Count
                    j = 1
                    While j <= num_Col2
                        ' Cells are cleaned with DeleteSystemSymbol before testing, so a row whose
                        ' cells hold only characters removed by that cleanup counts as blank and
                        ' is skipped.
                        objCell = objItemTable2.Cell(i, j)
                        wdValue2 = objCell.Range.Text
                        wdValue3 = DeleteSystemSymbol(wdValue2, False)
                        objCell.Range.Text = wdValue2
                        wdValue = wdValue3
                        If wdValue.Trim.Length > 0 Then
                            nRowFound = True
                            Exit While
                        End If
                        j = j + 1
                    End While
                    If nRowFound Then
                        ' The loop runs one step past the real columns. That extra step reads no
                        ' cell of its own; it takes this row's column-1 text as a key and fetches
                        ' the matching note from arPrim.
                        For nLastColNum = 1 To objItemTable2.Columns.Count + 1
                            If nLastColNum = objItemTable2.Columns.Count + 1 Then
                                nHeaderColumn = ""
                                objCell = objItemTable2.Cell(i, 1)
                                wdValue2 = objCell.Range.Text
                                wdValue3 = DeleteSystemSymbol(wdValue2, False)
                                objCell.Range.Text = wdValue2
                                nHeaderColumn = wdValue3
                                wdValue = ""
                                ' When several arPrim entries share the key, the last one wins.
                                ' With no match, or with no notes table at all, the value is
                                ' empty.
                                If Not (arPrim Is Nothing) Then
                                    For Each stItems As stPRIM In arPrim
                                        If stItems.Row = nHeaderColumn Then
                                            wdValue = stItems.Prim
                                        End If
                                    Next
                                End If
                            Else
                                ' Real columns take their cleaned cell text directly, and the raw
                                ' text is written back to the cell.
                                objCell = objItemTable2.Cell(i, nLastColNum)
                                wdValue2 = objCell.Range.Text
                                wdValue3 = DeleteSystemSymbol(wdValue2, False)
                                objCell.Range.Text = wdValue2
                                wdValue = wdValue3
                            End If
                            ' wdRow rises on the first column of each non-empty row, so empty
                            ' rows never take a number. The filled rows are numbered 1, 2, 3 and
                            ' so on.
                            If numShablon <> i Then
                                wdRow = wdRow + 1
                                numShablon = i
                            End If

                            wdNameField = ""
                            ' Column numbers map to column names, and columns 7 and 11 have no
                            ' case, so they are dropped. The extra step, Columns.Count + 1, gets a
                            ' name only if it hits a case: a 16-column table makes it 17,
                            ' PRIM_VBK, while with 17 real columns PRIM_VBK comes from the cell
                            ' and step 18 is dropped.
                            Select Case nLastColNum
                                Case 1
                                    wdNameField = "NPP"
                                Case 2
                                    wdNameField = "N_GTD"
                                    ' Column 2 is always read before column 3 in the same row, so
                                    ' the D_DOC fallback below uses this row's N_GTD.
                                    sPrevIDGTD = wdValue
                                Case 3
                                    wdNameField = "D_DOC"
                                    ' A blank D_DOC is built as day.month.20year from characters
                                    ' 9–14 of this row's N_GTD when that text has at least 23
                                    ' characters. If those six characters are "150324", D_DOC
                                    ' becomes "15.03.2024".
                                    If wdValue.TrimStart().Length = 0 And sPrevIDGTD.Trim.Length >= 23 Then
                                        wdValue = sPrevIDGTD.Substring(9, 2) & "." & sPrevIDGTD.Substring(11, 2) & ".20" & sPrevIDGTD.Substring(13, 2)
                                    End If
                                Case 4
                                    wdNameField = "KODD"
                                Case 5
                                    wdNameField = "VALP"
                                    ' Saved for the VALK fallback in column 9 of the same row, and
                                    ' overwritten on each filled row.
                                    sPrevValuta = wdValue
                                Case 6
                                    wdNameField = "SUMP"
                                    sPrevSum = wdValue
                                Case 8
                                    wdNameField = "SUMP_OZHID"
                                    sPrevZaimSUMA = wdValue
                                Case 9
                                    wdNameField = "VALK"
                                    ' A blank VALK takes VALP from column 5 of the same row.
                                    If wdValue.TrimStart().Length = 0 Then
                                        wdValue = sPrevValuta
                                    End If
                                Case 10
                                    wdNameField = "SUMK"
                                    ' A blank SUMK takes SUMP from column 6 before the total below
                                    ' is updated.
                                    If wdValue.Trim.Length = 0 Then
                                        wdValue = sPrevSum
                                    End If
                                Case 12
                                    wdNameField = "SUMK_OZHID"
                                    ' A blank SUMK_OZHID takes SUMP_OZHID from column 8, but only
                                    ' when that value is itself non-blank.
                                    If wdValue.Trim.Length = 0 And sPrevZaimSUMA.Trim.Length > 0 Then
                                        wdValue = sPrevZaimSUMA
                                    End If
                                Case 13
                                    wdNameField = "PRIZ_POST"
                                Case 14
                                    wdNameField = "D_OZHID"
                                Case 15
                                    wdNameField = "KODS"
                                Case 16
                                    wdNameField = "D_SPR_PREV"
                                Case 17
                                    wdNameField = "PRIM_VBK"
                            End Select
                            If wdNameField.Trim.Length > 0 Then
                                ' SUMK is summed after the fallback above, so a row with a blank
                                ' SUMK contributes its SUMP. Text that CDec cannot convert
                                ' aborts the whole file with a message.
                                If wdNameField = "SUMK" And wdValue.Trim.Length > 0 Then
                                    Try
                                        wdTotalSumK += CDec(ChangeDecimalSymbol(FormatSumAfterWord(wdValue)))
                                    Catch ex As System.Exception
                                        Common.MsgError("Ошибка при разборе поля " & GetDescField(wdNameField, sTable) & " из файла " & FileName & vbCrLf & ex.Message, Me.Text)
                                        WriteError(sw, "Ошибка при разборе поля " & GetDescField(wdNameField, sTable) & " из файла " & FileName, ex.Message)
                                        WriteTab(sw)
                                        WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                                        Exit Function
                                    End Try
                                End If
                                ' Table cells always go to sTable, whatever prefixes the document
                                ' variables use.
                                wdTable = sTable
                                wdTypeField = GetTypeCurItemFromDBTable(wdNameField, wdTable, wdLengthField, wdDefault_Value)
                                ' A column that the lookup cannot describe in sTable aborts the
                                ' load, even after entries for earlier rows were added.
                                If wdLengthField < 0 Then
                                    Common.MsgError("Ошибка при разборе поля " & GetDescField(wdNameField, wdTable) & " из файла " & FileName & vbCrLf & wdTypeField, Me.Text)
                                    WriteError(sw, "Ошибка при разборе поля " & GetDescField(wdNameField, wdTable) & " из файла " & FileName, wdTypeField)
                                    WriteTab(sw)
                                    WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                                    Exit Function
                                End If
                                numCurField = numCurField + 1
                                ReDim Preserve arLoad_Document(numCurField)
                                ' NameField is built as sTable & "__" & column, the same form the
                                ' variables use, and Row is this row's number.
                                arLoad_Document(numCurField).NameField = wdTable & "__" & wdNameField
                                arLoad_Document(numCurField).NameColumn = wdNameField
                                arLoad_Document(numCurField).NameTable = wdTable
                                arLoad_Document(numCurField).Length = wdLengthField
                                arLoad_Document(numCurField).Type = wdTypeField
                                arLoad_Document(numCurField).ISNull = wdDefault_Value
                                arLoad_Document(numCurField).Value = wdValue
                                arLoad_Document(numCurField).Row = wdRow

                                arLoad_Document(numCurField).PRExistInfoSchet = False
                                arLoad_Document(numCurField).PRExistInfoInPart = False
                                arLoad_Document(numCurField).PRExistInfoInPartBanks = False
                                arLoad_Document(numCurField).PRExistInfoPS = False
                                arLoad_Document(numCurField).PRExistInfoDogovor = False
                                arLoad_Document(numCurField).PRExistInfoRazresh = False
                                arLoad_Document(numCurField).PRExistInfoTransh = False
                                arLoad_Document(numCurField).PRExistInfoZaim = False
                                arLoad_Document(numCurField).PRExistInfoGraf_Plat = False
                                arLoad_Document(numCurField).PRExistInfoGraf_Vozvr = False
                                arLoad_Document(numCurField).LoadDoc = sTable
                            End If
                        Next
                        ' Every SPR_CONFIRM variable is added again for each filled row with that
                        ' row's number. A document with 3 filled rows and 2 such variables adds 6
                        ' entries.
                        For Each objField In WordDoc.Variables
                            wdLengthField = 0
                            ' Uses the same "__" split as the first pass; the name is parsed again
                            ' on every row.
                            If objField.name.ToString.Trim().IndexOf("__") > 0 Then
                                wdTable = objField.Name.ToString.Trim.Substring(0, objField.Name.ToString.Trim.IndexOf("__"))
                                wdNameField = objField.Name.ToString.Trim.Substring(objField.Name.ToString.Trim.IndexOf("__") + 2, objField.Name.ToString.Trim.Length - (objField.Name.ToString.Trim.IndexOf("__") + 2))
                            Else
                                wdTable = sTable
                                wdNameField = objField.Name.ToString.Trim
                            End If
                            ' Only variables whose resolved table is the literal SPR_CONFIRM are
                            ' taken. An unprefixed variable qualifies only when sTable is
                            ' SPR_CONFIRM.
                            If wdTable = "SPR_CONFIRM" Then
                                wdValue = ""
                                wdValue = objField.value.ToString()
                                ' Five names get fixed varchar descriptions with default "1" and
                                ' skip the database lookup; all other names go through
                                ' GetTypeCurItemFromDBTable.
                                Select Case wdNameField
                                    Case "DOL_UPOLNOMR1"
                                        wdTypeField = "varchar"
                                        wdLengthField = 100
                                        wdDefault_Value = "1"
                                        wdNameField = "DOL_UPOLNOMR1"
                                        wdTable = sTable
                                    Case "DOL_UPOLNOMR2"
                                        wdTypeField = "varchar"
                                        wdLengthField = 100
                                        wdDefault_Value = "1"
                                        wdNameField = "DOL_UPOLNOMR2"
                                        wdTable = sTable
                                    Case "FIO_UPOLNOMR1"
                                        wdTypeField = "varchar"
                                        wdLengthField = 100
                                        wdDefault_Value = "1"
                                        wdNameField = "FIO_UPOLNOMR1"
                                        wdTable = sTable
                                    Case "FIO_UPOLNOMR2"
                                        wdTypeField = "varchar"
                                        wdLengthField = 100
                                        wdDefault_Value = "1"
                                        wdNameField = "FIO_UPOLNOMR2"
                                        wdTable = sTable
                                    Case "U_ISB_ID"
                                        wdTypeField = "varchar"
                                        wdLengthField = 40
                                        wdDefault_Value = "1"
                                        wdNameField = "U_ISB_ID"
                                        wdTable = sTable
                                        ' A non-blank U_ISB_ID gets the row number appended, so
                                        ' "ABC" on row 3 becomes "ABC3" and each row carries a
                                        ' different value. A blank value stays blank.
                                        If wdValue.Trim.Length > 0 Then
                                            wdValue = wdValue & wdRow.ToString
                                        End If
                                    Case Else
                                        wdTypeField = GetTypeCurItemFromDBTable(wdNameField, wdTable, wdLengthField, wdDefault_Value)
                                End Select
                                ' Uses the same abort path as the header variables, with the error
                                ' text taken from the lookup.
                                If wdLengthField < 0 Then
                                    Common.MsgError("Ошибка при разборе поля " & GetDescField(objField.Name, sTable) & " из файла " & FileName & vbCrLf & wdTypeField, Me.Text)
                                    WriteError(sw, "Ошибка при разборе поля " & GetDescField(objField.Name, sTable) & " из файла " & FileName, wdTypeField)
                                    WriteTab(sw)
                                    WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                                    Exit Function
                                End If
                                numCurField = numCurField + 1
                                ReDim Preserve arLoad_Document(numCurField)
                                arLoad_Document(numCurField).NameField = objField.name.ToString()
                                arLoad_Document(numCurField).NameColumn = wdNameField
                                arLoad_Document(numCurField).NameTable = wdTable
                                arLoad_Document(numCurField).Length = wdLengthField
                                arLoad_Document(numCurField).Type = wdTypeField
                                arLoad_Document(numCurField).ISNull = wdDefault_Value
                                arLoad_Document(numCurField).Value = wdValue
                                arLoad_Document(numCurField).Row = wdRow
                                arLoad_Document(numCurField).PRExistInfoSchet = False
                                arLoad_Document(numCurField).PRExistInfoInPart = False
                                arLoad_Document(numCurField).PRExistInfoInPartBanks = False
                                arLoad_Document(numCurField).PRExistInfoPS = False
                                arLoad_Document(numCurField).PRExistInfoDogovor = False
                                arLoad_Document(numCurField).PRExistInfoRazresh = False
                                arLoad_Document(numCurField).PRExistInfoTransh = False
                                arLoad_Document(numCurField).PRExistInfoZaim = False
                                arLoad_Document(numCurField).PRExistInfoGraf_Plat = False
                                arLoad_Document(numCurField).PRExistInfoGraf_Vozvr = False
                                arLoad_Document(numCurField).LoadDoc = sTable
                            End If
                        Next objField
                        ' Four fixed entries close each filled row: PD_ID, SPR_ID and NPP as int
                        ' with value "0", and PRIZ_138 as char(1) with value "2". All four go
                        ' under SPR_CONFIRM with this row's number, and wdTable is set once here
                        ' for all of them.
                        numCurField = numCurField + 1
                        wdTable = "SPR_CONFIRM"
                        ReDim Preserve arLoad_Document(numCurField)
                        'Вставляем ID, соответвующий номеру строки таблицы Word-а в месте с ПЕРЕМЕННЫМИ и ТАБЛИЦЕЙ
                        arLoad_Document(numCurField).NameField = "PD_ID"
                        arLoad_Document(numCurField).NameColumn = "PD_ID"
                        arLoad_Document(numCurField).NameTable = wdTable
                        arLoad_Document(numCurField).Length = 20
                        arLoad_Document(numCurField).Type = "int"
                        arLoad_Document(numCurField).ISNull = 0
                        arLoad_Document(numCurField).Value = "0"
                        arLoad_Document(numCurField).Row = wdRow
                        arLoad_Document(numCurField).PRExistInfoSchet = False
                        arLoad_Document(numCurField).PRExistInfoInPart = False
                        arLoad_Document(numCurField).PRExistInfoInPartBanks = False
                        arLoad_Document(numCurField).PRExistInfoPS = False
                        arLoad_Document(numCurField).PRExistInfoDogovor = False
                        arLoad_Document(numCurField).PRExistInfoRazresh = False
                        arLoad_Document(numCurField).PRExistInfoTransh = False
                        arLoad_Document(numCurField).PRExistInfoZaim = False
                        arLoad_Document(numCurField).PRExistInfoGraf_Plat = False
                        arLoad_Document(numCurField).PRExistInfoGraf_Vozvr = False
                        arLoad_Document(numCurField).LoadDoc = sTable
                        numCurField = numCurField + 1
                        ReDim Preserve arLoad_Document(numCurField)
                        'Вставляем ID, соответвующий id_spr синхронизации в месте с ПЕРЕМЕННЫМИ и ТАБЛИЦЕЙ
                        arLoad_Document(numCurField).NameField = "SPR_ID"
                        arLoad_Document(numCurField).NameColumn = "SPR_ID"
                        arLoad_Document(numCurField).NameTable = wdTable
                        arLoad_Document(numCurField).Length = 20
                        arLoad_Document(numCurField).Type = "int"
                        arLoad_Document(numCurField).ISNull = 0
                        arLoad_Document(numCurField).Value = "0"
                        arLoad_Document(numCurField).Row = wdRow
                        arLoad_Document(numCurField).PRExistInfoSchet = False
                        arLoad_Document(numCurField).PRExistInfoInPart = False
                        arLoad_Document(numCurField).PRExistInfoInPartBanks = False
                        arLoad_Document(numCurField).PRExistInfoPS = False
                        arLoad_Document(numCurField).PRExistInfoDogovor = False
                        arLoad_Document(numCurField).PRExistInfoRazresh = False
                        arLoad_Document(numCurField).PRExistInfoTransh = False
                        arLoad_Document(numCurField).PRExistInfoZaim = False
                        arLoad_Document(numCurField).PRExistInfoGraf_Plat = False
                        arLoad_Document(numCurField).PRExistInfoGraf_Vozvr = False
                        arLoad_Document(numCurField).LoadDoc = sTable
                        numCurField = numCurField + 1
                        ReDim Preserve arLoad_Document(numCurField)
                        'Вставляем NPP в месте с ПЕРЕМЕННЫМИ и ТАБЛИЦЕЙ
                        arLoad_Document(numCurField).NameField = "NPP"
                        arLoad_Document(numCurField).NameColumn = "NPP"
                        arLoad_Document(numCurField).NameTable = wdTable
                        arLoad_Document(numCurField).Length = 20
                        arLoad_Document(numCurField).Type = "int"
                        arLoad_Document(numCurField).ISNull = 0
                        arLoad_Document(numCurField).Value = "0"
                        arLoad_Document(numCurField).Row = wdRow
                        arLoad_Document(numCurField).PRExistInfoSchet = False
                        arLoad_Document(numCurField).PRExistInfoInPart = False
                        arLoad_Document(numCurField).PRExistInfoInPartBanks = False
                        arLoad_Document(numCurField).PRExistInfoPS = False
                        arLoad_Document(numCurField).PRExistInfoDogovor = False
                        arLoad_Document(numCurField).PRExistInfoRazresh = False
                        arLoad_Document(numCurField).PRExistInfoTransh = False
                        arLoad_Document(numCurField).PRExistInfoZaim = False
                        arLoad_Document(numCurField).PRExistInfoGraf_Plat = False
                        arLoad_Document(numCurField).PRExistInfoGraf_Vozvr = False
                        arLoad_Document(numCurField).LoadDoc = sTable

                        numCurField = numCurField + 1
                        ReDim Preserve arLoad_Document(numCurField)
                        ' PRIZ_138 is the only fixed entry whose NameField carries the
                        ' SPR_CONFIRM__ prefix.
                        arLoad_Document(numCurField).NameField = wdTable & "__" & "PRIZ_138"
                        arLoad_Document(numCurField).NameColumn = "PRIZ_138"
                        arLoad_Document(numCurField).NameTable = wdTable
                        arLoad_Document(numCurField).Length = 1
                        arLoad_Document(numCurField).Type = "char"
                        arLoad_Document(numCurField).ISNull = 0
                        arLoad_Document(numCurField).Value = "2"
                        arLoad_Document(numCurField).Row = wdRow
                        arLoad_Document(numCurField).PRExistInfoSchet = False
                        arLoad_Document(numCurField).PRExistInfoInPart = False
                        arLoad_Document(numCurField).PRExistInfoInPartBanks = False
                        arLoad_Document(numCurField).PRExistInfoPS = False
                        arLoad_Document(numCurField).PRExistInfoDogovor = False
                        arLoad_Document(numCurField).PRExistInfoRazresh = False
                        arLoad_Document(numCurField).PRExistInfoTransh = False
                        arLoad_Document(numCurField).PRExistInfoZaim = False
                        arLoad_Document(numCurField).PRExistInfoGraf_Plat = False
                        arLoad_Document(numCurField).PRExistInfoGraf_Vozvr = False
                        arLoad_Document(numCurField).LoadDoc = sTable

                    End If
                    ' Blank rows only advance i, so row numbers stay consecutive over filled rows.
                    i = i + 1
                End While

            End If
        Next


        '''''''''''''''''''''''''''''''''''''''''''''' НАЧАЛО ДОБАВЛЕНИЯ ИТОГОВОЙ СУММЫ ПЕРЕВОДА В МАССИВ ДЛЯ ЗАПИСИ В ТАБЛИЦУ DOP_INFO
        For i = 1 To wdRow
            ' Adds one DOP_INFO entry per filled row, each holding the grand total of all rows,
            ' not that row's own sum. With rows of SUMK 100 and 200 and a third row with blank
            ' SUMK and SUMP 50, the total is 350, and rows 1, 2 and 3 each get 350. Nothing is
            ' added when the total is zero or negative, or when no row was filled.
            If wdTotalSumK > 0 Then
                numCurField = numCurField + 1
                ReDim Preserve arLoad_Document(numCurField)
                arLoad_Document(numCurField).NameField = "SPR_CONFIRM__TOTAL_SUMK"
                arLoad_Document(numCurField).NameColumn = "SPR_CONFIRM__TOTAL_SUMK"
                arLoad_Document(numCurField).NameTable = "DOP_INFO"
                arLoad_Document(numCurField).Length = 20
                arLoad_Document(numCurField).Type = "decimal"
                arLoad_Document(numCurField).ISNull = 0
                ' Decimal.ToString formats with the current culture's decimal separator.
                arLoad_Document(numCurField).Value = wdTotalSumK.ToString()
                arLoad_Document(numCurField).Row = i
                arLoad_Document(numCurField).PRExistInfoSchet = False
                arLoad_Document(numCurField).PRExistInfoInPart = False
                arLoad_Document(numCurField).PRExistInfoInPartBanks = False
                arLoad_Document(numCurField).PRExistInfoPS = False
                arLoad_Document(numCurField).PRExistInfoDogovor = False
                arLoad_Document(numCurField).PRExistInfoRazresh = False
                arLoad_Document(numCurField).PRExistInfoTransh = False
                arLoad_Document(numCurField).PRExistInfoZaim = False
                arLoad_Document(numCurField).PRExistInfoGraf_Plat = False
                arLoad_Document(numCurField).PRExistInfoGraf_Vozvr = False
                arLoad_Document(numCurField).LoadDoc = sTable
            End If
        Next

        '''''''''''''''''''''''''''''''''''''''''''''' КОНЕЦ ДОБАВЛЕНИЯ ИТОГОВОЙ СУММЫ ПЕРЕВОДА В МАССИВ ДЛЯ ЗАПИСИ В ТАБЛИЦУ DOP_INFO


        For i = 0 To numCurField
            ' Covers indices 0 to numCurField only, so the default element left by the initial
            ' ReDim is untouched when nothing was added.
            arLoad_Document(i).PRExistInfoSchet = wdPRExistInfoSchet
            arLoad_Document(i).PRExistInfoInPart = wdPRExistInfoInPart
            arLoad_Document(i).PRExistInfoInPartBanks = wdPRExistInfoInPartBanks
            arLoad_Document(i).PRExistInfoPS = wdPRExistInfoPS
            arLoad_Document(i).PRExistInfoDogovor = wdPRExistInfoDogovor
            arLoad_Document(i).PRExistInfoRazresh = wdPRExistInfoRazresh
            arLoad_Document(i).PRExistInfoTransh = wdPRExistInfoTransh
            arLoad_Document(i).PRExistInfoZaim = wdPRExistInfoZaim
            arLoad_Document(i).PRExistInfoGraf_Plat = wdPRExistInfoGraf_Plat
            arLoad_Document(i).PRExistInfoGraf_Vozvr = wdPRExistInfoGraf_Vozvr
        Next
        ' Reached only when no lookup or sum failed along the way.
        FillArrayFieldsSPR_CONFIRM_181I = True
    End Function

#End Region 'Заполнение полей класса в зависимости от имеющихся полей в Word-документе 


End Class
