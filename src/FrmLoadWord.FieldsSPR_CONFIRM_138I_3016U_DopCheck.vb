' Reads a Word document through late-bound COM objects and turns its bookmarks and two bookmarked
' tables into a flat array of field entries. Each entry records a target table, column, type,
' length, null flag, value and row number, and the caller receives the array through
' arLoad_Document. The method works in passes over the document. First come the header bookmarks
' of other tables and a composed PS number, then the notes table, then a check of the row
' numbering in the main table, and then one group of entries per filled row of that table. Totals
' and shared flags are added last. The numbering check runs before extraction, so extraction can
' rely on the numbering of the filled rows being valid.
Imports BCCAS
Imports BCCAS.Common
Imports BCCAS.DBOperation
Imports BCCAS.const_Connect
Imports BCCAS.IMPORT_EXPORT_DATA


Partial Public Class FrmLoadWord
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns True when the array is filled, and False as soon as any check fails. On failure the
    ''' method has already shown a message box and passed the same text to WriteError, WriteTab and
    ''' WriteString. On False the array may hold a partial set of entries. The caller should use it
    ''' only when the result is True.
    ''' </summary>
    Private Function FillArrayFieldsSPR_CONFIRM_138I_3016U_DopCheck(ByVal WordApp As Object, ByVal WordDoc As Object, _
          ByVal FileName As String, ByRef arLoad_Document() As strLoad_Document, ByVal sTable As String) As Boolean

        Dim sFieldType As String = "", sTableName As String = "", sCurField As String = "", nCurLength As Integer = 0, sCurNULL As String = ""
        Dim kk As Object
        Dim nk As Integer = -1
        Dim sCurValue As String = ""
        Dim oBookM As Object
        Dim sCellValue As String = ""
        Dim PExistInfo As Boolean = False
        Dim PRExistInfoPS As Boolean = False
        ' These hold the separate PS bookmark values by position; positions 9, 14, 19 and 21 have
        ' no variable, and they are joined into one number after the second pass.
        Dim PRExistInfoN_PS_1 As String = "", PRExistInfoN_PS_2 As String = "", PRExistInfoN_PS_3 As String = "", PRExistInfoN_PS_4 As String = ""
        Dim PRExistInfoN_PS_5 As String = "", PRExistInfoN_PS_6 As String = "", PRExistInfoN_PS_7 As String = "", PRExistInfoN_PS_8 As String = ""
        Dim PRExistInfoN_PS_10 As String = "", PRExistInfoN_PS_11 As String = "", PRExistInfoN_PS_12 As String = "", PRExistInfoN_PS_13 As String = ""
        Dim PRExistInfoN_PS_15 As String = "", PRExistInfoN_PS_16 As String = "", PRExistInfoN_PS_17 As String = "", PRExistInfoN_PS_18 As String = ""
        Dim PRExistInfoN_PS_20 As String = "", PRExistInfoN_PS_22 As String = ""
        ' These flags are copied into every entry at the end; of them, only PRExistInfoPS is
        ' assigned anywhere after its declaration.
        Dim ExistInfoInPart As Boolean = False, ExistInfoInPartBank As Boolean = False
        Dim PRExistInfoDogovor As Boolean = False
        Dim PRExistInfoRazresh As Boolean = False
        Dim PRExistInfoTransh As Boolean = False
        Dim PRExistInfoGraf_Vozvr As Boolean = False
        Dim PRExistInfoGraf_Plat As Boolean = False
        Dim PRExistInfoZaim As Boolean = False
        Dim PRExistInfoSchet As Boolean = False
        Dim FillArr As Boolean = False
        ' The array starts with one default element and nk starts at -1, so the first real entry
        ' overwrites index 0 instead of leaving an empty slot in front.
        ReDim arLoad_Document(0)
        nk = -1


        ' The first pass collects header bookmarks that belong to tables other than SPR_CONFIRM
        ' and PS. Those two are handled by later passes.
        For Each kk In WordDoc.Bookmarks
            ' Only bookmarks whose name starts with "gbm" carry field values; table bookmarks such
            ' as bmTabPRIM are skipped by this test.
            If kk.name.ToString.Trim.Substring(0, 3) = "gbm" Then
                WordDoc.Bookmarks(kk.name.ToString.Trim).Select()
                sCellValue = DeleteSystemSymbol(WordApp.Selection.Text, False)
                ' A name after the "gbm" prefix is either FIELD, which uses the table passed in
                ' sTable, or TABLE__FIELD. For example, "gbmRESIDENTS__TELEX" gives table
                ' "RESIDENTS" and field "TELEX". The prefix takes the first three characters, so
                ' "__" can never sit at index 0, and the <= 0 test really means "not found".
                If kk.name.ToString.Trim.IndexOf("__") <= 0 Then
                    sTableName = sTable
                    sCurField = kk.Name.ToString.Trim.Substring(3, kk.Name.ToString.Trim.Length - 3)
                Else
                    sTableName = kk.Name.ToString.Trim.Substring(3, kk.Name.ToString.Trim.IndexOf("__") - 3)
                    sCurField = kk.Name.ToString.Trim.Substring(kk.Name.ToString.Trim.IndexOf("__") + 2, kk.Name.ToString.Trim.Length - (kk.Name.ToString.Trim.IndexOf("__") + 2))
                End If

                ' Both tests must hold. So PS and SPR_CONFIRM bookmarks add no entry here, even
                ' though the bookmark text has already been read.
                If sTableName <> "SPR_CONFIRM" And sTableName <> "PS" Then
                    ' TELEX gets a fixed type, length and null flag and is always routed to
                    ' RESIDENTS, whatever table prefix the bookmark name had. Every other field is
                    ' looked up from the database schema.
                    If sCurField = "TELEX" Then
                        sFieldType = "varchar" : nCurLength = 40 : sCurNULL = "0" : sCurField = "TELEX" : sTableName = "RESIDENTS"
                    Else
                        ' The lookup returns the type name and fills nCurLength and sCurNULL
                        ' through the arguments passed to it; the code reads both right after the
                        ' call.
                        sFieldType = GetTypeCurItemFromDBTable(sCurField, sTableName, nCurLength, sCurNULL)
                    End If
                    ' A negative length is how the schema lookup signals failure. In that case
                    ' sFieldType holds the error detail, which is why it is shown in the message
                    ' and passed to WriteError.
                    If nCurLength < 0 Then
                        MsgError("Ошибка при разборе поля " + GetDescField(kk.Name, sTable) + " из файла " + FileName + vbCrLf + sFieldType, Me.Text)
                        WriteError(sw, "Ошибка при разборе поля " + GetDescField(kk.Name, sTable) + " из файла " + FileName, sFieldType)
                        WriteTab(sw)
                        WriteString(sw, "Загрузка/проверка информации из " + FileName + " прервана.")
                        Return False
                    End If

                    sCurValue = sCellValue
                    nk = nk + 1
                    ReDim Preserve arLoad_Document(nk)
                    ' NameField keeps the bookmark name without its "gbm" prefix, so it includes
                    ' the TABLE__ part when present, while NameColumn holds the field alone.
                    arLoad_Document(nk).NameField = kk.Name.ToString.Trim.Substring(3, kk.Name.ToString.Trim.Length - 3)
                    arLoad_Document(nk).NameColumn = sCurField
                    arLoad_Document(nk).NameTable = sTableName
                    arLoad_Document(nk).Length = nCurLength
                    arLoad_Document(nk).Type = sFieldType
                    arLoad_Document(nk).ISNull = sCurNULL
                    arLoad_Document(nk).Value = sCurValue
                    ' Header entries use Row 0, which keeps them apart from the table entries;
                    ' those are numbered from 1.
                    arLoad_Document(nk).Row = 0
                    arLoad_Document(nk).PRExistInfoSchet = False
                    arLoad_Document(nk).PRExistInfoInPart = False
                    arLoad_Document(nk).PRExistInfoInPartBanks = False
                    arLoad_Document(nk).PRExistInfoPS = False
                    arLoad_Document(nk).PRExistInfoDogovor = False
                    arLoad_Document(nk).PRExistInfoRazresh = False
                    arLoad_Document(nk).PRExistInfoTransh = False
                    arLoad_Document(nk).PRExistInfoZaim = False
                    arLoad_Document(nk).PRExistInfoGraf_Plat = False
                    arLoad_Document(nk).PRExistInfoGraf_Vozvr = False
                    arLoad_Document(nk).LoadDoc = sTable
                End If
            End If
        Next

        ' The second pass reads only PS bookmarks. It keeps their text by position so that one
        ' combined N_PS entry can be built instead of one entry per piece.
        For Each kk In WordDoc.Bookmarks
            If kk.name.ToString.Trim.Substring(0, 3) = "gbm" Then
                WordDoc.Bookmarks(kk.name.ToString.Trim).Select()
                sCellValue = DeleteSystemSymbol(WordApp.Selection.Text, False)


                If kk.name.ToString.Trim.IndexOf("__") <= 0 Then
                    sTableName = sTable
                    sCurField = kk.Name.ToString.Trim.Substring(3, kk.Name.ToString.Trim.Length - 3)
                Else
                    sTableName = kk.Name.ToString.Trim.Substring(3, kk.Name.ToString.Trim.IndexOf("__") - 3)
                    sCurField = kk.Name.ToString.Trim.Substring(kk.Name.ToString.Trim.IndexOf("__") + 2, kk.Name.ToString.Trim.Length - (kk.Name.ToString.Trim.IndexOf("__") + 2))
                End If

                If CStr(sTableName) = "PS" Then
                    ' A single nonblank PS bookmark is enough to mark the PS number as present,
                    ' even if all other pieces are empty.
                    If CStr(sCellValue).Length > 0 Then
                        PRExistInfoPS = True
                    End If


                    ' Each known piece is stored by name; a later bookmark with the same field
                    ' name overwrites an earlier one.
                    Select Case sCurField
                        Case "N_PS_1"
                            PRExistInfoN_PS_1 = sCellValue
                        Case "N_PS_2"
                            PRExistInfoN_PS_2 = sCellValue
                        Case "N_PS_3"
                            PRExistInfoN_PS_3 = sCellValue
                        Case "N_PS_4"
                            PRExistInfoN_PS_4 = sCellValue
                        Case "N_PS_5"
                            PRExistInfoN_PS_5 = sCellValue
                        Case "N_PS_6"
                            PRExistInfoN_PS_6 = sCellValue
                        Case "N_PS_7"
                            PRExistInfoN_PS_7 = sCellValue
                        Case "N_PS_8"
                            PRExistInfoN_PS_8 = sCellValue
                        Case "N_PS_10"
                            PRExistInfoN_PS_10 = sCellValue
                        Case "N_PS_11"
                            PRExistInfoN_PS_11 = sCellValue
                        Case "N_PS_12"
                            PRExistInfoN_PS_12 = sCellValue
                        Case "N_PS_13"
                            PRExistInfoN_PS_13 = sCellValue
                        Case "N_PS_15"
                            PRExistInfoN_PS_15 = sCellValue
                        Case "N_PS_16"
                            PRExistInfoN_PS_16 = sCellValue
                        Case "N_PS_17"
                            PRExistInfoN_PS_17 = sCellValue
                        Case "N_PS_18"
                            PRExistInfoN_PS_18 = sCellValue
                        Case "N_PS_20"
                            PRExistInfoN_PS_20 = sCellValue
                        Case "N_PS_22"
                            PRExistInfoN_PS_22 = sCellValue
                        ' PS bookmarks with any other field name are read but contribute nothing
                        ' to the combined number.
                        Case Else
                    End Select
                End If
            End If
        Next
        ' Pieces are joined in fixed order, with slashes after pieces 8, 13, 18 and 20. For
        ' example, pieces "1" to "8", then "0","0","0","1", then "0","0","0","0", then "1" and "2"
        ' give "12345678/0001/0000/1/2". Empty pieces still leave their slashes, so the value
        ' always contains four slashes.
        If PRExistInfoPS = True Then
            sCurValue = PRExistInfoN_PS_1 & PRExistInfoN_PS_2 & PRExistInfoN_PS_3 & PRExistInfoN_PS_4 & PRExistInfoN_PS_5 & _
                PRExistInfoN_PS_6 & PRExistInfoN_PS_7 & PRExistInfoN_PS_8 & "/" & PRExistInfoN_PS_10 & PRExistInfoN_PS_11 & _
                PRExistInfoN_PS_12 & PRExistInfoN_PS_13 & "/" & PRExistInfoN_PS_15 & PRExistInfoN_PS_16 & PRExistInfoN_PS_17 & _
                 PRExistInfoN_PS_18 & "/" & PRExistInfoN_PS_20 & "/" & PRExistInfoN_PS_22
            sFieldType = "char"
            ' The declared length 22 matches the composed value when every piece is one character:
            ' 18 pieces plus 4 slashes, as in the example above.
            nCurLength = 22
            sCurNULL = "0"
            nk = nk + 1
            ReDim Preserve arLoad_Document(nk)
            ' The entry is named as if it came from a bookmark "gbmPS__N_PS", with Row 0 like the
            ' other header entries.
            arLoad_Document(nk).NameField = "PS__N_PS"
            arLoad_Document(nk).NameColumn = "N_PS"
            arLoad_Document(nk).NameTable = "PS"
            arLoad_Document(nk).Length = nCurLength
            arLoad_Document(nk).Type = sFieldType
            arLoad_Document(nk).ISNull = sCurNULL
            arLoad_Document(nk).Value = sCurValue
            arLoad_Document(nk).Row = 0
            arLoad_Document(nk).PRExistInfoSchet = False
            arLoad_Document(nk).PRExistInfoInPart = False
            arLoad_Document(nk).PRExistInfoInPartBanks = False
            arLoad_Document(nk).PRExistInfoPS = False
            arLoad_Document(nk).PRExistInfoDogovor = False
            arLoad_Document(nk).PRExistInfoRazresh = False
            arLoad_Document(nk).PRExistInfoTransh = False
            arLoad_Document(nk).PRExistInfoZaim = False
            arLoad_Document(nk).PRExistInfoGraf_Plat = False
            arLoad_Document(nk).PRExistInfoGraf_Vozvr = False
            arLoad_Document(nk).LoadDoc = sTable

        End If

        'Поиск строк с информацией

        Dim iPrevNumRow As Integer = 0, iPrevNPP As Integer = 0
        Dim PRExistInfo As Boolean = False, sCurColumn As String = ""
        Dim VALP, SUMP, SUMP_OZHID As String
        Dim HomeContract As String
        Dim lSumParts As Decimal

        ' These carry values from earlier columns of the same table row into defaults for later
        ' columns; each is overwritten when its source column is read in the next row.
        VALP = "" : SUMP = "" : SUMP_OZHID = "" : HomeContract = ""
        lSumParts = 0
        ' Razdel holds the notes table as pairs of row key and note text; it stays Nothing when
        ' the notes table is absent or has no filled rows.
        Dim iCurRazdIndx As Integer = -1, Razdel As stPRIM()
        Razdel = Nothing

        ' The whole bookmark collection is scanned only to learn whether bmTabPRIM exists,
        ' comparing names without regard to case. The table is then taken from the selection made
        ' by that bookmark.
        For Each oBookM In WordDoc.Bookmarks
            If oBookM.NAME.ToString.Trim.ToUpper = "bmTabPRIM".ToUpper Then
                WordDoc.Bookmarks("bmTabPRIM").Select()
                Dim oTable As Object = WordApp.Selection.Tables.Item(1)
                Dim iNumRows As Integer = oTable.Rows.Count
                Dim iNumColumns As Integer
                Dim iRow, iColumn As Integer
                ' Row 1 of the notes table is not read; reading starts at row 2.
                For iRow = 2 To iNumRows
                    PRExistInfo = False
                    iNumColumns = oTable.Columns.Count
                    For iColumn = 1 To iNumColumns
                        sCellValue = DeleteSystemSymbol(oTable.Cell(iRow, iColumn).Range.Text, False)
                        ' A row counts as filled if any cell has non-whitespace text; the scan
                        ' stops at the first such cell.
                        If sCellValue.Trim.Length > 0 Then
                            PRExistInfo = True
                            Exit For
                        End If
                    Next

                    If PRExistInfo = True Then
                        iCurRazdIndx = iCurRazdIndx + 1
                        ReDim Preserve Razdel(iCurRazdIndx)
                        ' The key is kept as text and is later compared with the counted row
                        ' number as a string. Column 1 must therefore read exactly like that
                        ' number, for example "3"; "03" or "3." would find no match.
                        Razdel(iCurRazdIndx).Row = DeleteSystemSymbol(oTable.Cell(iRow, 1).Range.Text, False)
                        Razdel(iCurRazdIndx).Prim = DeleteSystemSymbol(oTable.Cell(iRow, 2).Range.Text, False)

                    End If
                Next
            End If
        Next

        ' This pass only validates the numbering in column 1 of the main table and adds nothing to
        ' the array. It runs before extraction so that a bad file is rejected before any row
        ' entries are built.
        Dim iPrevValue As Short
        For Each oBookM In WordDoc.Bookmarks
            If oBookM.NAME.ToString.Trim.ToUpper = "bmTabSPR_CONFIRM".ToUpper Then
                WordDoc.Bookmarks("bmTabSPR_CONFIRM").Select()
                Dim oTable As Object = WordApp.Selection.Tables.Item(1)
                Dim iNumRows As Integer
                Dim iNumColumns As Integer
                Dim iRow, iColumn As Integer
                iPrevValue = 0
                iNumRows = oTable.Rows.Count
                ' Table rows 1 to 4 are not read; data starts at row 5, in this pass and in the
                ' extraction pass.
                For iRow = 5 To iNumRows
                    PRExistInfo = False
                    iNumColumns = oTable.Columns.Count
                    For iColumn = 1 To iNumColumns
                        sCellValue = DeleteSystemSymbol(oTable.Cell(iRow, iColumn).Range.Text, False)
                        If sCellValue.Trim.Length > 0 Then
                            PRExistInfo = True
                            Exit For
                        End If
                    Next

                    If PRExistInfo = False Then
                        ' Only a blank fifth row aborts the file; blank rows after it are allowed
                        ' and are simply skipped.
                        If iRow = 5 Then
                            MsgError("Внимание! Отсутствует информация в первой строке в справке из файла " + FileName, "Сообщение об ошибке")
                            WriteError(sw, "Отсутствует информация в первой строке в справке из файла " + FileName, "")
                            WriteTab(sw)
                            WriteString(sw, "Загрузка/проверка информации из " + FileName + " прервана." + vbCrLf)
                            Return False
                        End If
                    Else
                        sCellValue = DeleteSystemSymbol(oTable.Cell(iRow, 1).Range.Text, False)
                        ' A filled row must have a number in column 1, even when its other cells
                        ' hold data.
                        If sCellValue.Trim.Length <= 0 Then
                            MsgError("Ошибка! Отстуствует № п/п записи в справке." + vbCrLf + "Невозможно прочитать файл " + FileName, _
                            "Сообщение об ошибке")
                            WriteError(sw, "Отстуствует № п/п записи в справке из файла " + FileName, "")
                            WriteTab(sw)
                            WriteString(sw, "Загрузка/проверка информации из " + FileName + " прервана." + vbCrLf)
                            Return False
                        Else
                            Try
                                ' The number must parse as a 16-bit integer and be positive. Text,
                                ' decimals or values over 32767 make Convert throw, and the Catch
                                ' reports the same error as a zero or negative value.
                                If Convert.ToInt16(sCellValue.Trim) <= 0 Then
                                    MsgError("Ошибка! Некорректный № п/п записи в справке из файла." + vbCrLf + " Невозможно прочитать файл " + FileName, _
                                    "Сообщение об ошибке")
                                    WriteError(sw, "Некорректный № п/п записи в справке из файла " + FileName, "")
                                    WriteTab(sw)
                                    WriteString(sw, "Загрузка/проверка информации из " + FileName + " прервана." + vbCrLf)
                                    Return False
                                End If
                            Catch ex As System.Exception
                                MsgError("Ошибка! Некорректный № п/п записи в справке из файла." + vbCrLf + " Невозможно прочитать файл " + FileName, _
                                "Сообщение об ошибке")
                                WriteError(sw, "Некорректный № п/п записи в справке из файла " + FileName, "")
                                WriteTab(sw)
                                WriteString(sw, "Загрузка/проверка информации из " + FileName + " прервана." + vbCrLf)
                                Return False
                            End Try

                            ' Numbers must rise strictly across filled rows, but gaps are allowed.
                            ' For example, 1, 2, 5 passes, while 1, 3, 3 fails at the second 3.
                            ' The first row is never compared, because iPrevValue is still 0
                            ' there.
                            If Convert.ToInt16(sCellValue.Trim) <= iPrevValue And iPrevValue > 0 Then
                                MsgError("Ошибка! Некорректный № п/п записи в справке." + vbCrLf + "Невозможно прочитать файл " + FileName, _
                                "Сообщение об ошибке")
                                WriteError(sw, "Некорректный № п/п записи в справке из файла " + FileName, "")
                                WriteTab(sw)
                                WriteString(sw, "Загрузка/проверка информации из " + FileName + " прервана." + vbCrLf)
                                Return False
                            Else
                                iPrevValue = Convert.ToInt16(sCellValue.Trim)
                            End If
                        End If
                    End If
                Next
            End If
        Next

        ' The extraction pass turns each filled row of the main table into entries. It uses the
        ' notes collected in Razdel and the header bookmarks, and each entry gets the counted row
        ' number.
        For Each oBookM In WordDoc.Bookmarks
            If oBookM.NAME.ToString.Trim.ToUpper = "bmTabSPR_CONFIRM".ToUpper Then

                WordDoc.Bookmarks("bmTabSPR_CONFIRM").Select()
                Dim oTable As Object = WordApp.Selection.Tables.Item(1)
                Dim iNumRows As Integer
                Dim iNumColumns As Integer
                Dim iRow, iColumn As Integer
                ' The counter starts at 0, so the first nonblank data row becomes row 1. Each
                ' later nonblank table row adds one. Blank rows are skipped
                ' without counting, so Row values number the filled rows and ignore the number
                ' typed in column 1. For example, typed numbers 1, 3, 4 become rows 1, 2, 3.
                iPrevNumRow = 0
                iPrevNPP = 0
                iNumRows = oTable.Rows.Count
                For iRow = 5 To iNumRows
                    PRExistInfo = False
                    iNumColumns = oTable.Columns.Count
                    For iColumn = 1 To iNumColumns
                        sCellValue = DeleteSystemSymbol(oTable.Cell(iRow, iColumn).Range.Text, False)
                        If sCellValue.Trim.Length > 0 Then
                            PRExistInfo = True
                            ' PExistInfo records that at least one filled row was found; it
                            ' decides the final result below.
                            PExistInfo = True
                            Exit For
                        End If
                    Next

                    If PRExistInfo = True Then
                        ' The loop runs one step past the real columns. On that extra step the
                        ' cell value is the note from Razdel whose key matches the current row
                        ' count, or an empty string if none matches. That value is stored only if
                        ' the extra index maps to a name in the Select Case below. For example,
                        ' with a 15-column table the extra index 16 stores the note as PRIM_VBK.
                        For iColumn = 1 To oTable.Columns.Count + 1
                            If iColumn = 1 + oTable.Columns.Count Then
                                sCellValue = ""
                                If Not Razdel Is Nothing Then
                                    For Each rr As stPRIM In Razdel
                                        If rr.Row = iPrevNumRow.ToString Then
                                            sCellValue = rr.Prim
                                            ' The first note with a matching key wins, so
                                            ' duplicate keys in the notes table leave later notes
                                            ' unused.
                                            Exit For
                                        End If
                                    Next
                                End If
                            Else
                                sCellValue = DeleteSystemSymbol(oTable.Cell(iRow, iColumn).Range.Text, False)
                            End If
                            ' The counter goes up once per filled row, on its first column. Every
                            ' entry of that row, including the note lookup on the extra step,
                            ' therefore sees the new count.
                            If iPrevNPP <> iRow Then
                                iPrevNumRow = iPrevNumRow + 1
                                iPrevNPP = iRow
                            End If
                            sCurColumn = ""
                            ' Table columns map to database columns by position. Columns 7 and 11,
                            ' and any column past 16, have no case, so their text is read but no
                            ' entry is made for them.
                            Select Case iColumn
                                Case 1
                                    sCurColumn = "NPP"
                                Case 2
                                    sCurColumn = "N_GTD"
                                    ' The column 2 text is kept so that column 3 of the same row
                                    ' can fall back to it.
                                    HomeContract = sCellValue
                                Case 3
                                    ' A blank date is built from the column 2 text when that text
                                    ' has at least 23 characters. Characters 9-10, 11-12 and 13-14
                                    ' (counting from 0) become day, month and two-digit year. For
                                    ' example, "12345678915031612345678" gives "15.03.2016".
                                    ' Shorter text leaves the date blank.
                                    sCurColumn = "D_DOC" : If sCellValue.TrimStart.Length = 0 And HomeContract.Trim.Length >= 23 Then sCellValue = HomeContract.Substring(9, 2) & "." & HomeContract.Substring(11, 2) & ".20" & HomeContract.Substring(13, 2)
                                Case 4
                                    sCurColumn = "KODD"
                                Case 5
                                    sCurColumn = "VALP"
                                    VALP = sCellValue
                                Case 6 'корректировка 15.03.16
                                    sCurColumn = "SUMP"
                                    SUMP = sCellValue
                                Case 8 'корректировка 15.03.16
                                    sCurColumn = "SUMP_OZHID" : SUMP_OZHID = sCellValue
                                Case 9 'корректировка 15.03.16
                                    ' A blank VALK takes the VALP read from column 5 of the same
                                    ' row.
                                    sCurColumn = "VALK" : If sCellValue.TrimStart.Length = 0 Then sCellValue = VALP
                                Case 10 'корректировка 15.03.16
                                    ' A blank SUMK takes the SUMP from column 6, so the total
                                    ' below then counts that SUMP.
                                    sCurColumn = "SUMK" : If sCellValue.Trim.Length = 0 Then sCellValue = SUMP
                                Case 12 'корректировка 15.03.16
                                    sCurColumn = "SUMK_OZHID"
                                    ' SUMK_OZHID falls back to SUMP_OZHID from column 8 only when
                                    ' that value is itself nonblank; otherwise the blank is kept.
                                    If sCellValue.Trim.Length = 0 And SUMP_OZHID.Trim.Length > 0 Then sCellValue = SUMP_OZHID
                                Case 13 'корректировка 15.03.16
                                    sCurColumn = "PRIZ_POST"
                                Case 14 'корректировка 15.03.16
                                    sCurColumn = "D_OZHID"
                                Case 15
                                    sCurColumn = "KODS"
                                Case 16
                                    sCurColumn = "PRIM_VBK"
                                Case Else
                            End Select
                            If sCurColumn.Trim.Length > 0 Then
                                ' The total adds SUMK after the default above, so a row with blank
                                ' SUMK contributes its SUMP. Text that CDec cannot convert
                                ' aborts the whole file with a message.
                                If sCurColumn = "SUMK" And sCellValue.Trim.Length > 0 Then
                                    Try
                                        lSumParts = lSumParts + CDec(ChangeDecimalSymbol(FormatSumAfterWord(sCellValue)))
                                    Catch ex As System.Exception
                                        MsgError("Ошибка при разборе поля " + GetDescField(sCurColumn, sTable) + " из файла " + FileName + vbCrLf + ex.Message, Me.Text)
                                        WriteError(sw, "Ошибка при разборе поля " + GetDescField(sCurColumn, sTable) + " из файла " + FileName, ex.Message)
                                        WriteTab(sw)
                                        WriteString(sw, "Загрузка/проверка информации из " + FileName + " прервана.")
                                        Return False
                                    End Try
                                End If
                                ' Table cells always go to the table passed in sTable; the schema
                                ' lookup gives their type, length and null flag, just as for
                                ' header bookmarks.
                                sTableName = sTable
                                sFieldType = GetTypeCurItemFromDBTable(sCurColumn, sTableName, nCurLength, sCurNULL)
                                If nCurLength < 0 Then
                                    MsgError("Ошибка при разборе поля " + GetDescField(sCurColumn, sTable) + " из файла " + FileName + vbCrLf + sFieldType, Me.Text)
                                    WriteError(sw, "Ошибка при разборе поля " + GetDescField(sCurColumn, sTable) + " из файла " + FileName, sFieldType)
                                    WriteTab(sw)
                                    WriteString(sw, "Загрузка/проверка информации из " + FileName + " прервана.")
                                    Return False
                                End If

                                nk = nk + 1
                                ReDim Preserve arLoad_Document(nk)
                                ' NameField is built as TABLE__COLUMN, the same form a bookmark
                                ' named "gbmTABLE__COLUMN" would produce.
                                arLoad_Document(nk).NameField = sTableName + "__" + sCurColumn
                                arLoad_Document(nk).NameColumn = sCurColumn
                                arLoad_Document(nk).NameTable = sTableName
                                arLoad_Document(nk).Length = nCurLength
                                arLoad_Document(nk).Type = sFieldType
                                arLoad_Document(nk).ISNull = sCurNULL
                                arLoad_Document(nk).Value = sCellValue
                                arLoad_Document(nk).Row = iPrevNumRow
                                arLoad_Document(nk).PRExistInfoSchet = False
                                arLoad_Document(nk).PRExistInfoInPart = False
                                arLoad_Document(nk).PRExistInfoInPartBanks = False
                                arLoad_Document(nk).PRExistInfoPS = False
                                arLoad_Document(nk).PRExistInfoDogovor = False
                                arLoad_Document(nk).PRExistInfoRazresh = False
                                arLoad_Document(nk).PRExistInfoTransh = False
                                arLoad_Document(nk).PRExistInfoZaim = False
                                arLoad_Document(nk).PRExistInfoGraf_Plat = False
                                arLoad_Document(nk).PRExistInfoGraf_Vozvr = False
                                arLoad_Document(nk).LoadDoc = sTable

                            End If
                        Next

                        ' For every filled row, each "gbm" bookmark of SPR_CONFIRM is read again
                        ' and added with the current row number. The same header values are
                        ' therefore repeated once per row.
                        For Each kk In WordDoc.Bookmarks
                            If kk.name.ToString.Trim.Substring(0, 3) = "gbm" Then

                                nCurLength = 0

                                If kk.name.ToString.Trim.IndexOf("__") <= 0 Then
                                    sTableName = sTable
                                    sCurField = kk.Name.ToString.Trim.Substring(3, kk.Name.ToString.Trim.Length - 3)
                                Else
                                    sTableName = kk.Name.ToString.Trim.Substring(3, kk.Name.ToString.Trim.IndexOf("__") - 3)
                                    sCurField = kk.Name.ToString.Trim.Substring(kk.Name.ToString.Trim.IndexOf("__") + 2, kk.Name.ToString.Trim.Length - (kk.Name.ToString.Trim.IndexOf("__") + 2))
                                End If

                                ' The literal "SPR_CONFIRM" is compared with the parsed table. A
                                ' bookmark without "__" takes sTable, so it is included here only
                                ' when sTable equals "SPR_CONFIRM".
                                If CStr(sTableName) = "SPR_CONFIRM" Then

                                    WordDoc.Bookmarks(kk.name.ToString.Trim).Select()
                                    sCellValue = DeleteSystemSymbol(WordApp.Selection.Text, False)

                                    Select Case sCurField
                                        ' These four fields get a fixed varchar length of 100 and
                                        ' a null flag of "1" without a schema lookup.
                                        Case "DOL_UPOLNOMR1"
                                            sFieldType = "varchar" : nCurLength = 100 : sCurNULL = "1" : sCurField = "DOL_UPOLNOMR1" : sTableName = sTable
                                        Case "DOL_UPOLNOMR2"
                                            sFieldType = "varchar" : nCurLength = 100 : sCurNULL = "1" : sCurField = "DOL_UPOLNOMR2" : sTableName = sTable
                                        Case "FIO_UPOLNOMR1"
                                            sFieldType = "varchar" : nCurLength = 100 : sCurNULL = "1" : sCurField = "FIO_UPOLNOMR1" : sTableName = sTable
                                        Case "FIO_UPOLNOMR2"
                                            sFieldType = "varchar" : nCurLength = 100 : sCurNULL = "1" : sCurField = "FIO_UPOLNOMR2" : sTableName = sTable
                                        Case "U_ISB_ID"
                                            sFieldType = "varchar" : nCurLength = 40 : sCurNULL = "1" : sCurField = "U_ISB_ID" : sTableName = sTable
                                            ' A nonblank U_ISB_ID gets the row count appended, so
                                            ' each row's copy differs. For example, "ABC" on the
                                            ' third counted row becomes "ABC3". A blank value
                                            ' stays blank.
                                            If sCellValue.Trim.Length > 0 Then
                                                sCellValue = sCellValue & iPrevNumRow
                                            End If
                                        Case Else
                                            ' All other SPR_CONFIRM bookmarks use the schema
                                            ' lookup, and a negative length aborts the file just
                                            ' as in the first pass.
                                            sFieldType = GetTypeCurItemFromDBTable(sCurField, sTableName, nCurLength, sCurNULL)
                                    End Select
                                    If nCurLength < 0 Then
                                        MsgError("Ошибка при разборе поля " + GetDescField(kk.Name, sTable) + " из файла " + FileName + vbCrLf + sFieldType, Me.Text)
                                        WriteError(sw, "Ошибка при разборе поля " + GetDescField(kk.Name, sTable) + " из файла " + FileName, sFieldType)
                                        WriteTab(sw)
                                        WriteString(sw, "Загрузка/проверка информации из " + FileName + " прервана.")
                                        Return False
                                    End If

                                    nk = nk + 1
                                    ReDim Preserve arLoad_Document(nk)
                                    arLoad_Document(nk).NameField = kk.Name.ToString.Trim.Substring(3, kk.Name.ToString.Trim.Length - 3)
                                    arLoad_Document(nk).NameColumn = sCurField
                                    arLoad_Document(nk).NameTable = sTableName
                                    arLoad_Document(nk).Length = nCurLength
                                    arLoad_Document(nk).Type = sFieldType
                                    arLoad_Document(nk).ISNull = sCurNULL
                                    arLoad_Document(nk).Value = sCellValue
                                    arLoad_Document(nk).Row = iPrevNumRow
                                    arLoad_Document(nk).PRExistInfoSchet = False
                                    arLoad_Document(nk).PRExistInfoInPart = False
                                    arLoad_Document(nk).PRExistInfoInPartBanks = False
                                    arLoad_Document(nk).PRExistInfoPS = False
                                    arLoad_Document(nk).PRExistInfoDogovor = False
                                    arLoad_Document(nk).PRExistInfoRazresh = False
                                    arLoad_Document(nk).PRExistInfoTransh = False
                                    arLoad_Document(nk).PRExistInfoZaim = False
                                    arLoad_Document(nk).PRExistInfoGraf_Plat = False
                                    arLoad_Document(nk).PRExistInfoGraf_Vozvr = False
                                    arLoad_Document(nk).LoadDoc = sTable
                                End If
                            End If
                        Next
                        ' Each filled row also gets fixed entries for PD_ID, SPR_ID and NPP, all
                        ' int with value "0". These three use the bare column name as NameField,
                        ' without a table prefix.
                        nk = nk + 1
                        ' From here to the end of the row, sTableName is fixed to SPR_CONFIRM,
                        ' whatever sTable holds.
                        sTableName = "SPR_CONFIRM"
                        ReDim Preserve arLoad_Document(nk)
                        arLoad_Document(nk).NameField = "PD_ID"
                        arLoad_Document(nk).NameColumn = "PD_ID"
                        arLoad_Document(nk).NameTable = sTableName
                        arLoad_Document(nk).Length = 20
                        arLoad_Document(nk).Type = "int"
                        arLoad_Document(nk).ISNull = 0
                        arLoad_Document(nk).Value = "0"
                        arLoad_Document(nk).Row = iPrevNumRow
                        arLoad_Document(nk).PRExistInfoSchet = False
                        arLoad_Document(nk).PRExistInfoInPart = False
                        arLoad_Document(nk).PRExistInfoInPartBanks = False
                        arLoad_Document(nk).PRExistInfoPS = False
                        arLoad_Document(nk).PRExistInfoDogovor = False
                        arLoad_Document(nk).PRExistInfoRazresh = False
                        arLoad_Document(nk).PRExistInfoTransh = False
                        arLoad_Document(nk).PRExistInfoZaim = False
                        arLoad_Document(nk).PRExistInfoGraf_Plat = False
                        arLoad_Document(nk).PRExistInfoGraf_Vozvr = False
                        arLoad_Document(nk).LoadDoc = sTable
                        nk = nk + 1
                        ReDim Preserve arLoad_Document(nk)
                        arLoad_Document(nk).NameField = "SPR_ID"
                        arLoad_Document(nk).NameColumn = "SPR_ID"
                        arLoad_Document(nk).NameTable = sTableName
                        arLoad_Document(nk).Length = 20
                        arLoad_Document(nk).Type = "int"
                        arLoad_Document(nk).ISNull = 0
                        arLoad_Document(nk).Value = "0"
                        arLoad_Document(nk).Row = iPrevNumRow
                        arLoad_Document(nk).PRExistInfoSchet = False
                        arLoad_Document(nk).PRExistInfoInPart = False
                        arLoad_Document(nk).PRExistInfoInPartBanks = False
                        arLoad_Document(nk).PRExistInfoPS = False
                        arLoad_Document(nk).PRExistInfoDogovor = False
                        arLoad_Document(nk).PRExistInfoRazresh = False
                        arLoad_Document(nk).PRExistInfoTransh = False
                        arLoad_Document(nk).PRExistInfoZaim = False
                        arLoad_Document(nk).PRExistInfoGraf_Plat = False
                        arLoad_Document(nk).PRExistInfoGraf_Vozvr = False
                        arLoad_Document(nk).LoadDoc = sTable
                        nk = nk + 1
                        ReDim Preserve arLoad_Document(nk)
                        arLoad_Document(nk).NameField = "NPP"
                        arLoad_Document(nk).NameColumn = "NPP"
                        arLoad_Document(nk).NameTable = sTableName
                        arLoad_Document(nk).Length = 20
                        arLoad_Document(nk).Type = "int"
                        arLoad_Document(nk).ISNull = 0
                        arLoad_Document(nk).Value = "0"
                        arLoad_Document(nk).Row = iPrevNumRow
                        arLoad_Document(nk).PRExistInfoSchet = False
                        arLoad_Document(nk).PRExistInfoInPart = False
                        arLoad_Document(nk).PRExistInfoInPartBanks = False
                        arLoad_Document(nk).PRExistInfoPS = False
                        arLoad_Document(nk).PRExistInfoDogovor = False
                        arLoad_Document(nk).PRExistInfoRazresh = False
                        arLoad_Document(nk).PRExistInfoTransh = False
                        arLoad_Document(nk).PRExistInfoZaim = False
                        arLoad_Document(nk).PRExistInfoGraf_Plat = False
                        arLoad_Document(nk).PRExistInfoGraf_Vozvr = False
                        arLoad_Document(nk).LoadDoc = sTable
                        nk = nk + 1
                        ReDim Preserve arLoad_Document(nk)
                        ' PRIZ_138 is the one fixed entry whose NameField carries the table
                        ' prefix; its value is always "1".
                        arLoad_Document(nk).NameField = sTableName + "__PRIZ_138"
                        arLoad_Document(nk).NameColumn = "PRIZ_138"
                        arLoad_Document(nk).NameTable = sTableName
                        arLoad_Document(nk).Length = 1
                        arLoad_Document(nk).Type = "char"
                        arLoad_Document(nk).ISNull = 0
                        arLoad_Document(nk).Value = "1" '138 - коды в SPR_CONFIRM__PRIZ_138
                        arLoad_Document(nk).Row = iPrevNumRow
                        arLoad_Document(nk).PRExistInfoSchet = False
                        arLoad_Document(nk).PRExistInfoInPart = False
                        arLoad_Document(nk).PRExistInfoInPartBanks = False
                        arLoad_Document(nk).PRExistInfoPS = False
                        arLoad_Document(nk).PRExistInfoDogovor = False
                        arLoad_Document(nk).PRExistInfoRazresh = False
                        arLoad_Document(nk).PRExistInfoTransh = False
                        arLoad_Document(nk).PRExistInfoZaim = False
                        arLoad_Document(nk).PRExistInfoGraf_Plat = False
                        arLoad_Document(nk).PRExistInfoGraf_Vozvr = False
                        arLoad_Document(nk).LoadDoc = sTable
                    End If
                Next

            End If
        Next

        ' After all rows, one DOP_INFO entry per counted row carries the same whole-file SUMK
        ' total. For example, two rows with SUMK 100.50 and 200 give 300.50 for Row 1 and again
        ' for Row 2.
        For iRow As Integer = 1 To iPrevNumRow

            ' A total of zero or less, including a file with no parsable SUMK, adds no total
            ' entries at all.
            If lSumParts > 0 Then
                nk = nk + 1
                ReDim Preserve arLoad_Document(nk)
                arLoad_Document(nk).NameField = "SPR_CONFIRM__TOTAL_SUMK"
                arLoad_Document(nk).NameColumn = "SPR_CONFIRM__TOTAL_SUMK"
                arLoad_Document(nk).NameTable = "DOP_INFO"
                arLoad_Document(nk).Length = 20
                arLoad_Document(nk).Type = "decimal"
                arLoad_Document(nk).ISNull = 0
                ' Decimal.ToString uses the current culture, so the decimal separator in this
                ' value follows the machine settings.
                arLoad_Document(nk).Value = lSumParts.ToString
                arLoad_Document(nk).Row = iRow
                arLoad_Document(nk).PRExistInfoSchet = False
                arLoad_Document(nk).PRExistInfoInPart = False
                arLoad_Document(nk).PRExistInfoInPartBanks = False
                arLoad_Document(nk).PRExistInfoPS = False
                arLoad_Document(nk).PRExistInfoDogovor = False
                arLoad_Document(nk).PRExistInfoRazresh = False
                arLoad_Document(nk).PRExistInfoTransh = False
                arLoad_Document(nk).PRExistInfoZaim = False
                arLoad_Document(nk).PRExistInfoGraf_Plat = False
                arLoad_Document(nk).PRExistInfoGraf_Vozvr = False
                arLoad_Document(nk).LoadDoc = sTable
            End If
        Next


        ' PExistInfo stays False only when the bmTabSPR_CONFIRM bookmark is absent or the table
        ' has fewer than five rows. Otherwise the check above has already required row 5 to be
        ' filled.
        If PExistInfo = False Then
            MsgError("Ошибка! Невозможно прочитать файл " + FileName, "Сообщение об ошибке")
            WriteError(sw, "Отстуствуют данные в справке из файла " + FileName, "")
            WriteTab(sw)
            WriteString(sw, "Загрузка/проверка информации из " + FileName + " прервана." + vbCrLf)
            Return False

        Else
            ' This loop reuses nk as its index. It overwrites the False values written with each
            ' entry, giving every entry the same file-level flags.
            For nk = 0 To arLoad_Document.Length() - 1
                ' Only PRExistInfoPS can be True here; the other flags keep the False value set at
                ' their declarations.
                arLoad_Document(nk).PRExistInfoSchet = PRExistInfoSchet
                arLoad_Document(nk).PRExistInfoInPart = ExistInfoInPart
                arLoad_Document(nk).PRExistInfoInPartBanks = ExistInfoInPartBank
                arLoad_Document(nk).PRExistInfoPS = PRExistInfoPS
                arLoad_Document(nk).PRExistInfoDogovor = PRExistInfoDogovor
                arLoad_Document(nk).PRExistInfoRazresh = PRExistInfoRazresh
                arLoad_Document(nk).PRExistInfoTransh = PRExistInfoTransh
                arLoad_Document(nk).PRExistInfoZaim = PRExistInfoZaim
                arLoad_Document(nk).PRExistInfoGraf_Plat = PRExistInfoGraf_Plat
                arLoad_Document(nk).PRExistInfoGraf_Vozvr = PRExistInfoGraf_Vozvr
            Next

            FillArr = True
        End If

        ' FillArr is only set to True on the success branch. Every failure path has already
        ' returned False.
        Return FillArr

    End Function


End Class
