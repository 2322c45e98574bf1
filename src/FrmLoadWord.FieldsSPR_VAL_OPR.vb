' Turns a Word document into a flat list of field entries for loading. Each element of
' arLoad_Document names a database table and column, carries that column's type, length and
' nullability, and holds one value with a row number. Document variables outside SPR_VAL_OPR and
' SYSTEM are taken once with row 0. Each non-empty data row of the table behind the bmTabSPR
' bookmark then yields its cell values, a copy of the SPR_VAL_OPR variables, four integer key
' fields set to "0" and a derived SCHET__KODV. Types come from
' IMPORT_EXPORT_DATA.GetTypeCurItemFromDBTable except for a few names fixed in code, and any
' negative length stops the load and returns False.
Partial Public Class FrmLoadWord
    Inherits Form

    ''' <summary>
    ''' Returns True once every variable and table row has been turned into entries. Returns False
    ''' after reporting the first field whose definition gives a negative length, and
    ''' arLoad_Document then keeps whatever was added before it. WordApp is used only for its
    ''' Selection after the bookmark is selected. sTable is the table given to unprefixed variable
    ''' names and is written into LoadDoc of every entry.
    ''' </summary>
    Private Function FillArrayFieldsSPR_VAL_OPR(ByVal WordApp As Object, ByVal WordDoc As Object, ByVal FileName As String, ByRef arLoad_Document() As IMPORT_EXPORT_DATA.strLoad_Document, ByVal sTable As String) As Boolean

        ' These working variables are shared by all three passes, and each entry copies their
        ' current values, so they must be set for the current field before it is appended.
        Dim TypeCurItemFromDBTable As String = "", NameTable As String = "", NameField As String = "", Value As String
        Dim curlenfield As Integer = 0
        Dim curfieldnulls As String = ""
        Dim WordVariable, WordBookmark, ExRow As Object
        ' cnt is the index of the last filled element, and -1 means none yet. Every append raises
        ' it by one and grows the array with ReDim Preserve to match.
        Dim cnt As Integer = -1
        ' The PRExistInfo flags are copied into every entry as it is built and copied again over
        ' the whole array at the end.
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

        ' Set to False first so that every early Exit Function reports failure.
        FillArrayFieldsSPR_VAL_OPR = False

        ' Starts from a one-element array, so if nothing is appended the caller receives that
        ' single default element while cnt stays -1.
        ReDim arLoad_Document(0)

        cnt = -1
        'シ魹ｽ魹ｽ魹ｽ魹ｽ魹ｽﾕｭ魹ｽ魹ｽ魹ｽ魹ｽ魹ｽ 魹ｽ魹ｽ魹ｽ魹ｽ 魹ｽ魹ｽ 魹ｽ魹ｽ魹ｽﾒｳﾕ｢魹ｽ魹ｽ魹ｽ魹ｽ魹ｽ, 魹ｽ魹ｽ魹ｽ魹ｽ 魹ｽ魹ｽ 魹ｽ魹ｽ魹ｽ魹ｽ翺ｳﾖｲ魹ｽ
        For Each WordVariable In WordDoc.Variables

            'ﾐ奉ｪ魹ｽ魹ｽ魹ｽ 魹ｽ魹ｽ 魹ｽ魹ｽ魹ｽﾒｳﾓ｢魹ｽ魹ｽ, 魹ｽ魹ｽ魹ｽ魹ｽ 魹ｽ魹ｽ魹ｽ ﾒｫ魹ｽ魹ｽ魹ｽ, 魹ｽ魹ｽ魹ｽﾒｳ魹ｽ滔ｽ魹ｽ魹ｽﾒｳﾕｮ魹ｽ魹ｽ 魹ｽ 魹ｽ魹ｽﾒｳﾕｮ魹ｽ魹ｽ魹ｽ
            If WordVariable.name.ToString.Trim.IndexOf("__") > 0 Then
                ' Names of the form TABLE__FIELD are split at the first double underscore, so
                ' "RESIDENTS__TELEX" gives NameTable "RESIDENTS" and NameField "TELEX". The test
                ' is > 0, so a name that starts with "__" takes the Else branch and is kept whole.
                NameTable = WordVariable.Name.ToString.Trim.Substring(0, WordVariable.Name.ToString.Trim.IndexOf("__"))
                NameField = WordVariable.Name.ToString.Trim.Substring(WordVariable.Name.ToString.Trim.IndexOf("__") + 2, WordVariable.Name.ToString.Trim.Length - (WordVariable.Name.ToString.Trim.IndexOf("__") + 2))
            Else
                ' Unprefixed names belong to sTable, the table the caller is loading.
                NameTable = sTable
                NameField = WordVariable.Name.ToString.Trim
            End If
            ' SPR_VAL_OPR variables are skipped here because they are repeated for each table row
            ' later, and SYSTEM variables are never emitted. If sTable is "SPR_VAL_OPR",
            ' unprefixed variables are skipped here too.
            If NameTable <> "SPR_VAL_OPR" And NameTable <> "SYSTEM" Then
                ' TELEX bypasses the type lookup and is filed as RESIDENTS.TELEX, varchar of
                ' length 40, not nullable, whatever other prefix the variable carried.
                If NameField = "TELEX" Then
                    'ﾇ魹ｽﾖｲ 魹ｽ魹ｽﾌｳ魹ｽ魹ｽ,魹ｽ.魹ｽ滔ｽ魹ｽﾔｮ魹ｽ 魹ｽ tab_kod_val 魹ｽﾐｮ魹ｽ魹ｽ魹ｽ滔ｰ魹ｽ魹ｽﾚｳ魹ｽ 魹ｽ魹ｽﾒｳﾕｮ魹ｽﾘｮ魹ｽ魹ｽ魹ｽ魹ｽ魹ｽ,  魹ｽ魹ｽ魹ｽﾚｳﾐｻ魹ｽ魹ｽ,魹ｽ魹ｽﾑｮ魹ｽﾚｳﾐｽ魹ｽ魹ｽﾚｳ魹ｽ
                    TypeCurItemFromDBTable = "varchar"
                    curlenfield = 40
                    curfieldnulls = "0"
                    NameField = "TELEX"
                    NameTable = "RESIDENTS"
                Else
                    ' curlenfield and curfieldnulls are passed in and read back after this call,
                    ' and the check below treats a negative length as failure.
                    TypeCurItemFromDBTable = IMPORT_EXPORT_DATA.GetTypeCurItemFromDBTable(NameField, NameTable, curlenfield, curfieldnulls)
                End If

                If curlenfield < 0 Then
                    ' The description in the message is built from the raw variable name and
                    ' sTable, not from the parsed NameTable. Both the message box and the log in
                    ' sw receive the error before the function returns False.
                    Common.MsgError("Ошибка при разборе поля " & IMPORT_EXPORT_DATA.GetDescField(WordVariable.Name, sTable) & " из файла " & FileName & vbCrLf & TypeCurItemFromDBTable, Me.Text)
                    IMPORT_EXPORT_DATA.WriteError(sw, "Ошибка при разборе поля " & IMPORT_EXPORT_DATA.GetDescField(WordVariable.Name, sTable) & " из файла " & FileName, TypeCurItemFromDBTable)
                    IMPORT_EXPORT_DATA.WriteTab(sw)
                    IMPORT_EXPORT_DATA.WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                    Exit Function
                End If
                cnt = cnt + 1
                ReDim Preserve arLoad_Document(cnt)
                ' NameField keeps the variable name as written, prefix included, while NameColumn
                ' and NameTable hold the parsed parts.
                arLoad_Document(cnt).NameField = WordVariable.name.ToString
                arLoad_Document(cnt).NameColumn = NameField
                arLoad_Document(cnt).NameTable = NameTable
                arLoad_Document(cnt).Length = curlenfield
                arLoad_Document(cnt).Type = TypeCurItemFromDBTable
                arLoad_Document(cnt).ISNull = curfieldnulls
                ' The value is stored as its string form regardless of Type.
                arLoad_Document(cnt).Value = WordVariable.value.ToString
                ' Row 0 marks a value taken once for the whole document, while table rows are
                ' numbered from 1.
                arLoad_Document(cnt).Row = 0
                arLoad_Document(cnt).PRExistInfoSchet = PRExistInfoSchet
                arLoad_Document(cnt).PRExistInfoInPart = PRExistInfoInPart
                arLoad_Document(cnt).PRExistInfoInPartBanks = PRExistInfoInPartBanks
                arLoad_Document(cnt).PRExistInfoPS = PRExistInfoPS
                arLoad_Document(cnt).PRExistInfoDogovor = PRExistInfoDogovor
                arLoad_Document(cnt).PRExistInfoRazresh = PRExistInfoRazresh
                arLoad_Document(cnt).PRExistInfoTransh = PRExistInfoTransh
                arLoad_Document(cnt).PRExistInfoZaim = PRExistInfoZaim
                arLoad_Document(cnt).PRExistInfoGraf_Plat = PRExistInfoGraf_Plat
                arLoad_Document(cnt).PRExistInfoGraf_Vozvr = PRExistInfoGraf_Vozvr
                ' LoadDoc records sTable on every entry, including entries filed under other
                ' tables such as RESIDENTS.
                arLoad_Document(cnt).LoadDoc = sTable
            End If
        Next

        Dim CurText As String = ""
        Dim NumRow As Integer = 0
        Dim value_NumRow As Integer = 0
        ' don tells whether the current table row has any text in column 2 or later.
        Dim don As Boolean = False
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim value1 As String
        Dim value2 As String
        ' v1, v and v2 carry the account number, VALP and SUMP of the current row from columns 3,
        ' 7 and 8 to later columns and to the KODV step. They are not cleared between rows.
        Dim v1 As String = ""
        Dim v2 As String = ""
        Dim v As String = ""
        ' The bookmark pass runs after all document-level variables are in the array, so table
        ' entries always follow them.
        For Each WordBookmark In WordDoc.Bookmarks

            ' Only the bookmark named bmTabSPR, compared case-insensitively, leads to a table, and
            ' all other bookmarks are ignored.
            If WordBookmark.NAME.ToString.Trim.ToUpper = "bmTabSPR".ToUpper Then
                WordDoc.Bookmarks("bmTabSPR").Select()
                ' Selecting the bookmark lets the table be reached through the application's
                ' Selection. Item(1) is the first table in it, using Word's 1-based indexing.
                ExRow = WordApp.Selection.Tables.Item(1)
                ' NumRow is the number given to entries, and value_NumRow is the table row it was
                ' last assigned for. Starting them at 1 and 4 makes table row 4 number 1.
                NumRow = 1
                value_NumRow = 4
                ' Data starts at table row 4, so the first three rows are treated as headers.
                ' Column 1 is never read.
                For i = 4 To ExRow.Rows.Count
                    don = False
                    For j = 2 To ExRow.Columns.Count
                        ' Each cell is cleaned through DeleteSystemSymbol before testing, so a
                        ' cell holding only the removed characters counts as empty.
                        value1 = DeleteSystemSymbol(ExRow.Cell(i, j).Range.Text, False)
                        CurText = value1
                        If CurText.Trim.Length > 0 Then
                            don = True
                        End If
                    Next

                    ' Empty rows produce no entries at all and do not advance NumRow.
                    If don = True Then
                        For k = 2 To ExRow.Columns.Count
                            value2 = DeleteSystemSymbol(ExRow.Cell(i, k).Range.Text, False)

                            CurText = value2
                            ' NumRow rises once for each non-empty row after row 4, on that row's
                            ' first cell. With rows 4, 5 and 7 filled they get 1, 2 and 3. With
                            ' row 4 empty and rows 5 and 6 filled they get 2 and 3.
                            If value_NumRow <> i Then
                                NumRow = NumRow + 1
                                value_NumRow = i
                            End If

                            'ﾌｳﾄｲ魹ｽ魹ｽ魹ｽ,魹ｽ ﾑｳ魹ｽ  魹ｽ榛ｰﾖｲ 魹ｽ魹ｽ 魹ｽ.魹ｽ滬ｩ魹ｽ. word 魹ｽ 魹ｽ魹ｽ魹ｽ
                            NameTable = "SPR_VAL_OPR"
                            NameField = ""
                            Select Case k
                                Case 2
                                    NameField = "N_UVED"
                                Case 3
                                    NameTable = "SCHET"
                                    NameField = "N_SCHET"
                                    ' The trimmed account number is kept for deriving KODV after
                                    ' the row is read.
                                    v1 = CurText.Trim
                                Case 4
                                    NameField = "D_SPR"
                                Case 5
                                    NameField = "DIRECTION"
                                Case 6
                                    NameField = "KODOP"
                                Case 7
                                    NameField = "VALP"
                                    ' VALP is kept so that an empty VALK in column 12 and a short
                                    ' account number can fall back to it.
                                    v = CurText.Trim
                                Case 8
                                    NameField = "SUMP"
                                    ' SUMP is kept untrimmed as the fallback for an empty SUMK in
                                    ' column 13.
                                    v2 = CurText
                                Case 9
                                    NameField = "D_ZA"
                                Case 10
                                    NameField = "N_ZA"
                                Case 11
                                    NameField = "N_PS"
                                    NameTable = "PS"
                                Case 12
                                    NameField = "VALK"
                                    ' An empty VALK takes the VALP of the same row. This works
                                    ' because columns are visited in ascending order, so column 7
                                    ' is read before column 12.
                                    If CurText.Trim.Length = 0 Then
                                        CurText = v
                                    End If
                                    'ﾌｳﾄｲ魹ｽ魹ｽ魹ｽ, ﾑｳｩ魹ｽ 魹ｽ.魹ｽﾙｵ  ﾑｳ魹ｽ魹ｽ魹ｽ魹ｽ魹ｽﾔｲ 魹ｽ Word, ﾌｳﾄｲ魹ｽ 魹ｽ 魹ｽ.魹ｽ滬ｩ魹ｽ,魹ｽ魹ｽﾑｳ魹ｽﾋｲ 魹ｽ魹ｽﾚｵ魹ｽ
                                Case 13
                                    NameField = "SUMK"
                                    ' Likewise, an empty SUMK copies SUMP from column 8.
                                    If CurText.Trim.Length = 0 Then
                                        CurText = v2
                                    End If

                            End Select

                            ' Columns beyond 13 reach this call with an empty NameField and
                            ' NameTable SPR_VAL_OPR.
                            TypeCurItemFromDBTable = IMPORT_EXPORT_DATA.GetTypeCurItemFromDBTable(NameField, NameTable, curlenfield, curfieldnulls)
                            ' N_PS is made nullable after the lookup, overriding whatever the
                            ' lookup returned for it.
                            If NameField = "N_PS" Then
                                curfieldnulls = "1"
                            End If
                            If curlenfield < 0 Then
                                ' Here the description uses the mapped column and table, unlike
                                ' the two variable passes.
                                Common.MsgError("Ошибка при разборе поля " & IMPORT_EXPORT_DATA.GetDescField(NameField, NameTable) & " из файла " & FileName & vbCrLf & TypeCurItemFromDBTable, Me.Text)
                                IMPORT_EXPORT_DATA.WriteError(sw, "Ошибка при разборе поля " & IMPORT_EXPORT_DATA.GetDescField(NameField, NameTable) & " из файла " & FileName, TypeCurItemFromDBTable)
                                IMPORT_EXPORT_DATA.WriteTab(sw)
                                IMPORT_EXPORT_DATA.WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                                Exit Function
                            End If

                            cnt = cnt + 1
                            ReDim Preserve arLoad_Document(cnt)
                            ' The built name follows the TABLE__FIELD form used by document
                            ' variables, for example "SCHET__N_SCHET" for column 3.
                            arLoad_Document(cnt).NameField = NameTable & "__" & NameField
                            arLoad_Document(cnt).NameColumn = NameField
                            arLoad_Document(cnt).NameTable = NameTable
                            arLoad_Document(cnt).Length = curlenfield
                            arLoad_Document(cnt).Type = TypeCurItemFromDBTable
                            arLoad_Document(cnt).ISNull = curfieldnulls
                            ' CurText may hold the fallback from VALP or SUMP rather than the
                            ' cell's own text.
                            arLoad_Document(cnt).Value = CurText
                            arLoad_Document(cnt).Row = NumRow
                            arLoad_Document(cnt).PRExistInfoSchet = PRExistInfoSchet
                            arLoad_Document(cnt).PRExistInfoInPart = PRExistInfoInPart
                            arLoad_Document(cnt).PRExistInfoInPartBanks = PRExistInfoInPartBanks
                            arLoad_Document(cnt).PRExistInfoPS = PRExistInfoPS
                            arLoad_Document(cnt).PRExistInfoDogovor = PRExistInfoDogovor
                            arLoad_Document(cnt).PRExistInfoRazresh = PRExistInfoRazresh
                            arLoad_Document(cnt).PRExistInfoTransh = PRExistInfoTransh
                            arLoad_Document(cnt).PRExistInfoZaim = PRExistInfoZaim
                            arLoad_Document(cnt).PRExistInfoGraf_Plat = PRExistInfoGraf_Plat
                            arLoad_Document(cnt).PRExistInfoGraf_Vozvr = PRExistInfoGraf_Vozvr
                            arLoad_Document(cnt).LoadDoc = sTable

                        Next

                        '魹ｽ魹ｽ魹ｽ魹ｽ魹ｽﾕｬ魹ｽ 魹ｽﾒｳﾕ｢魹ｽ魹ｽ 魹ｽ 魹ｽﾒｳﾕｮ魹ｽ魹ｽ魹ｽ丐£・魹ｽ魹ｽ魹ｽ魹ｽ魹ｽ
                        For Each WordVariable In WordDoc.Variables
                            ' This pass runs again for every non-empty row, so each SPR_VAL_OPR
                            ' variable is repeated once per row with that row's NumRow.
                            ' curlenfield is cleared so the fixed cases below start from a
                            ' non-negative length.
                            curlenfield = 0
                            ' This is the same TABLE__FIELD split as in the first pass.
                            If WordVariable.name.ToString.Trim.IndexOf("__") > 0 Then
                                NameTable = WordVariable.Name.ToString.Trim.Substring(0, WordVariable.Name.ToString.Trim.IndexOf("__"))
                                NameField = WordVariable.Name.ToString.Trim.Substring(WordVariable.Name.ToString.Trim.IndexOf("__") + 2, WordVariable.Name.ToString.Trim.Length - (WordVariable.Name.ToString.Trim.IndexOf("__") + 2))
                            Else
                                NameTable = sTable
                                NameField = WordVariable.Name.ToString.Trim
                            End If

                            ' Only SPR_VAL_OPR variables are taken, either by prefix or because
                            ' sTable is "SPR_VAL_OPR" and the name has no prefix.
                            If NameTable = "SPR_VAL_OPR" Then
                                Value = WordVariable.value.ToString
                                Select Case NameField
                                    ' These five names skip the lookup and get fixed nullable
                                    ' varchar definitions. They are filed under sTable instead of
                                    ' SPR_VAL_OPR.
                                    Case "DOL_UPOLNOMR1"
                                        TypeCurItemFromDBTable = "varchar"
                                        curlenfield = 100
                                        curfieldnulls = "1"
                                        NameField = "DOL_UPOLNOMR1"
                                        NameTable = sTable
                                    Case "DOL_UPOLNOMR2"
                                        TypeCurItemFromDBTable = "varchar"
                                        curlenfield = 100
                                        curfieldnulls = "1"
                                        NameField = "DOL_UPOLNOMR2"
                                        NameTable = sTable
                                    Case "FIO_UPOLNOMR1"
                                        TypeCurItemFromDBTable = "varchar"
                                        curlenfield = 100
                                        curfieldnulls = "1"
                                        NameField = "FIO_UPOLNOMR1"
                                        NameTable = sTable
                                    Case "FIO_UPOLNOMR2"
                                        TypeCurItemFromDBTable = "varchar"
                                        curlenfield = 100
                                        curfieldnulls = "1"
                                        NameField = "FIO_UPOLNOMR2"
                                        NameTable = sTable
                                    Case "U_ISB_ID"
                                        TypeCurItemFromDBTable = "varchar"
                                        curlenfield = 40
                                        curfieldnulls = "1"
                                        NameField = "U_ISB_ID"
                                        NameTable = sTable
                                        ' A non-empty U_ISB_ID gets the row number appended so
                                        ' each row carries its own value: "ABC" in row 3 becomes
                                        ' "ABC3". An empty value stays empty.
                                        If Value.Trim.Length > 0 Then
                                            Value = Value & NumRow
                                        End If
                                    Case Else
                                        ' Other SPR_VAL_OPR variables keep NameTable SPR_VAL_OPR
                                        ' and take their definition from the lookup.
                                        TypeCurItemFromDBTable = IMPORT_EXPORT_DATA.GetTypeCurItemFromDBTable(NameField, NameTable, curlenfield, curfieldnulls)
                                End Select
                                If curlenfield < 0 Then
                                    Common.MsgError("Ошибка при разборе поля " & IMPORT_EXPORT_DATA.GetDescField(WordVariable.Name, sTable) & " из файла " & FileName & vbCrLf & TypeCurItemFromDBTable, Me.Text)
                                    IMPORT_EXPORT_DATA.WriteError(sw, "Ошибка при разборе поля " & IMPORT_EXPORT_DATA.GetDescField(WordVariable.Name, sTable) & " из файла " & FileName, TypeCurItemFromDBTable)
                                    IMPORT_EXPORT_DATA.WriteTab(sw)
                                    IMPORT_EXPORT_DATA.WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                                    Exit Function
                                End If
                                cnt = cnt + 1
                                ReDim Preserve arLoad_Document(cnt)
                                ' NameField keeps the raw variable name, so it is the same for
                                ' every row, and Row tells the copies apart.
                                arLoad_Document(cnt).NameField = WordVariable.name.ToString
                                arLoad_Document(cnt).NameColumn = NameField
                                arLoad_Document(cnt).NameTable = NameTable
                                arLoad_Document(cnt).Length = curlenfield
                                arLoad_Document(cnt).Type = TypeCurItemFromDBTable
                                arLoad_Document(cnt).ISNull = curfieldnulls
                                arLoad_Document(cnt).Value = Value
                                arLoad_Document(cnt).Row = NumRow
                                arLoad_Document(cnt).PRExistInfoSchet = PRExistInfoSchet
                                arLoad_Document(cnt).PRExistInfoInPart = PRExistInfoInPart
                                arLoad_Document(cnt).PRExistInfoInPartBanks = PRExistInfoInPartBanks
                                arLoad_Document(cnt).PRExistInfoPS = PRExistInfoPS
                                arLoad_Document(cnt).PRExistInfoDogovor = PRExistInfoDogovor
                                arLoad_Document(cnt).PRExistInfoRazresh = PRExistInfoRazresh
                                arLoad_Document(cnt).PRExistInfoTransh = PRExistInfoTransh
                                arLoad_Document(cnt).PRExistInfoZaim = PRExistInfoZaim
                                arLoad_Document(cnt).PRExistInfoGraf_Plat = PRExistInfoGraf_Plat
                                arLoad_Document(cnt).PRExistInfoGraf_Vozvr = PRExistInfoGraf_Vozvr
                                arLoad_Document(cnt).LoadDoc = sTable
                            End If
                        Next


                        'ﾉ ﾗｦ魹ｽ魹ｽ ﾑｳ魹ｽ魹ｽ... ﾑｳ魹ｽ魹ｽ魹ｽ魹ｽ魹ｽﾔｲﾕｯ魹ｽﾋｮ魹ｽﾗｳ魹ｽ魹ｽ魹ｽ 魹ｽﾒｳﾕｮ魹ｽ魹ｽ魹ｽ丐ｶ魹ｽﾄｲ魹ｽ, 魹ｽ 魹ｽ魹ｽ魹ｽﾓｴﾌｰﾕｲ魹ｽ 魹ｽﾌｲ. 魹ｽﾖｳ魹ｽ 魹ｽ 3 魹ｽ魹ｽ魹ｽ 魹ｽ魹ｽ魹ｽ魹ｽ魹ｽ 4-魹ｽ魹ｽ 17-魹ｽ
                        '魹ｽ魹ｽ 3 魹ｽ魹ｽ魹ｽﾒｳ魹ｽ 魹ｽ魹ｽﾐｭ魹ｽﾔｵﾓｭ魹ｽ魹ｽ 魹ｽ魹ｽ魹ｽ魹ｽﾖｱ魹ｽ魹ｽ,魹ｽ魹ｽ 魹ｽﾐｳﾕｮ魹ｽ魹ｽ魹ｽ丐ｶ魹ｽ魹ｽ ﾗｲﾓｴﾌｰﾕｮ 魹ｽﾗｳﾕｮ魹ｽﾐｵ魹ｽ 魹ｽ 魹ｽﾒｳﾕｮ魹ｽ魹ｽ魹ｽ丐ｶ魹ｽ藩｣魹ｽﾌｲ.
                        ' ﾎｲ 魹ｽ魹ｽ魹ｽﾑｮﾑｳ魹ｽﾔｷ 魹ｽﾖｳ魹ｽ 魹ｽ魹ｽﾐｭ魹ｽ魹ｽ魹ｽ魹ｽﾚｳ魹ｽﾔｲﾔｰ, ﾅｲ魹ｽ魹ｽ魹ｽ魹ｽﾚｳ魹ｽﾔｳ"魹ｽ魹ｽ魹ｽ魹ｽ è 魹ｽ魹ｽ魹ｽ魹ｽ 魹ｽﾒｳﾕｮ魹ｽ魹ｽ魹ｽ丐扇."
                        '魹ｽﾄｻﾕｮ 魹ｽﾕｮ: "魹ｽ魹ｽ魹ｽﾃｭ魹ｽ魹ｽ"
                        ' 魹ｽﾚｳﾐｴ魹ｽ魹ｽﾗｳ魹ｽ魹ｽ魹ｽ, ﾑｳ魹ｽﾐｷ魹ｽﾑｳﾐｷ魹ｽﾕｲ魹ｽﾖｳﾐｷﾖｳﾑ｡魹ｽ魹ｽ,魹ｽ. 魹ｽ.魹ｽ.魹ｽ.
                        NameTable = "SPR_VAL_OPR"
                        '魹ｽ魹ｽ魹ｽ魹ｽ魹ｽﾕｬ魹ｽ 魹ｽﾟｱ魹ｽ 魹ｽ 魹ｽ魹ｽﾑｮﾑｳ 魹ｽ 魹ｽﾚｳ.魹ｽﾑｫ魹ｽﾚｳ 魹ｽﾒｳ魹ｽ魹ｽ魹ｽ丐ｶ魹ｽ, 魹ｽﾕｭ魹ｽﾔｳﾖｮ魹ｽ 魹ｽ魹ｽ 怙ｲ魹ｽ魹ｽﾗｳ魹ｽﾔｳ
                        cnt = cnt + 1
                        ' Four integer columns, SPR_ID, NPP, PS_ID and SCHET_ID, are appended for
                        ' every row under the SPR_VAL_OPR name set just above. Each has value "0",
                        ' length 20 and is not nullable.
                        ReDim Preserve arLoad_Document(cnt)
                        arLoad_Document(cnt).NameField = "SPR_ID"
                        arLoad_Document(cnt).NameColumn = "SPR_ID"
                        arLoad_Document(cnt).NameTable = NameTable
                        arLoad_Document(cnt).Length = 20
                        arLoad_Document(cnt).Type = "int"
                        arLoad_Document(cnt).ISNull = 0
                        arLoad_Document(cnt).Value = "0"
                        arLoad_Document(cnt).Row = NumRow
                        arLoad_Document(cnt).PRExistInfoSchet = PRExistInfoSchet
                        arLoad_Document(cnt).PRExistInfoInPart = PRExistInfoInPart
                        arLoad_Document(cnt).PRExistInfoInPartBanks = PRExistInfoInPartBanks
                        arLoad_Document(cnt).PRExistInfoPS = PRExistInfoPS
                        arLoad_Document(cnt).PRExistInfoDogovor = PRExistInfoDogovor
                        arLoad_Document(cnt).PRExistInfoRazresh = PRExistInfoRazresh
                        arLoad_Document(cnt).PRExistInfoTransh = PRExistInfoTransh
                        arLoad_Document(cnt).PRExistInfoZaim = PRExistInfoZaim
                        arLoad_Document(cnt).PRExistInfoGraf_Plat = PRExistInfoGraf_Plat
                        arLoad_Document(cnt).PRExistInfoGraf_Vozvr = PRExistInfoGraf_Vozvr
                        arLoad_Document(cnt).LoadDoc = sTable

                        cnt = cnt + 1
                        ReDim Preserve arLoad_Document(cnt)
                        arLoad_Document(cnt).NameField = "NPP"
                        arLoad_Document(cnt).NameColumn = "NPP"
                        arLoad_Document(cnt).NameTable = NameTable
                        arLoad_Document(cnt).Length = 20
                        arLoad_Document(cnt).Type = "int"
                        arLoad_Document(cnt).ISNull = 0
                        arLoad_Document(cnt).Value = "0"
                        arLoad_Document(cnt).Row = NumRow
                        arLoad_Document(cnt).PRExistInfoSchet = PRExistInfoSchet
                        arLoad_Document(cnt).PRExistInfoInPart = PRExistInfoInPart
                        arLoad_Document(cnt).PRExistInfoInPartBanks = PRExistInfoInPartBanks
                        arLoad_Document(cnt).PRExistInfoPS = PRExistInfoPS
                        arLoad_Document(cnt).PRExistInfoDogovor = PRExistInfoDogovor
                        arLoad_Document(cnt).PRExistInfoRazresh = PRExistInfoRazresh
                        arLoad_Document(cnt).PRExistInfoTransh = PRExistInfoTransh
                        arLoad_Document(cnt).PRExistInfoZaim = PRExistInfoZaim
                        arLoad_Document(cnt).PRExistInfoGraf_Plat = PRExistInfoGraf_Plat
                        arLoad_Document(cnt).PRExistInfoGraf_Vozvr = PRExistInfoGraf_Vozvr
                        arLoad_Document(cnt).LoadDoc = sTable

                        cnt = cnt + 1
                        ReDim Preserve arLoad_Document(cnt)
                        arLoad_Document(cnt).NameField = "PS_ID"
                        arLoad_Document(cnt).NameColumn = "PS_ID"
                        arLoad_Document(cnt).NameTable = NameTable
                        arLoad_Document(cnt).Length = 20
                        arLoad_Document(cnt).Type = "int"
                        arLoad_Document(cnt).ISNull = 0
                        arLoad_Document(cnt).Value = "0"
                        arLoad_Document(cnt).Row = NumRow
                        arLoad_Document(cnt).PRExistInfoSchet = PRExistInfoSchet
                        arLoad_Document(cnt).PRExistInfoInPart = PRExistInfoInPart
                        arLoad_Document(cnt).PRExistInfoInPartBanks = PRExistInfoInPartBanks
                        arLoad_Document(cnt).PRExistInfoPS = PRExistInfoPS
                        arLoad_Document(cnt).PRExistInfoDogovor = PRExistInfoDogovor
                        arLoad_Document(cnt).PRExistInfoRazresh = PRExistInfoRazresh
                        arLoad_Document(cnt).PRExistInfoTransh = PRExistInfoTransh
                        arLoad_Document(cnt).PRExistInfoZaim = PRExistInfoZaim
                        arLoad_Document(cnt).PRExistInfoGraf_Plat = PRExistInfoGraf_Plat
                        arLoad_Document(cnt).PRExistInfoGraf_Vozvr = PRExistInfoGraf_Vozvr
                        arLoad_Document(cnt).LoadDoc = sTable

                        cnt = cnt + 1
                        ReDim Preserve arLoad_Document(cnt)
                        arLoad_Document(cnt).NameField = "SCHET_ID"
                        arLoad_Document(cnt).NameColumn = "SCHET_ID"
                        arLoad_Document(cnt).NameTable = NameTable
                        arLoad_Document(cnt).Length = 20
                        arLoad_Document(cnt).Type = "int"
                        arLoad_Document(cnt).ISNull = 0
                        arLoad_Document(cnt).Value = "0"
                        arLoad_Document(cnt).Row = NumRow
                        arLoad_Document(cnt).PRExistInfoSchet = PRExistInfoSchet
                        arLoad_Document(cnt).PRExistInfoInPart = PRExistInfoInPart
                        arLoad_Document(cnt).PRExistInfoInPartBanks = PRExistInfoInPartBanks
                        arLoad_Document(cnt).PRExistInfoPS = PRExistInfoPS
                        arLoad_Document(cnt).PRExistInfoDogovor = PRExistInfoDogovor
                        arLoad_Document(cnt).PRExistInfoRazresh = PRExistInfoRazresh
                        arLoad_Document(cnt).PRExistInfoTransh = PRExistInfoTransh
                        arLoad_Document(cnt).PRExistInfoZaim = PRExistInfoZaim
                        arLoad_Document(cnt).PRExistInfoGraf_Plat = PRExistInfoGraf_Plat
                        arLoad_Document(cnt).PRExistInfoGraf_Vozvr = PRExistInfoGraf_Vozvr
                        arLoad_Document(cnt).LoadDoc = sTable

                        '魹ｽ魹ｽ魹ｽ魹ｽ魹ｽﾒｳﾕ｢魹ｽ魹ｽ魹ｽ SCHET__KODV

                        Dim KODV As String = ""
                        ' KODV comes from the account number when it has at least 8 characters,
                        ' taking the three characters from index 5. So "40702810..." yields "810",
                        ' which is then rewritten to "643". A shorter or empty account number
                        ' falls back to the row's VALP.
                        If v1.Length >= 8 Then
                            KODV = v1.Substring(5, 3)
                            If KODV = "810" Then
                                KODV = "643"
                            End If
                        Else
                            KODV = v
                        End If

                        cnt = cnt + 1
                        ReDim Preserve arLoad_Document(cnt)
                        ' The derived code is filed as SCHET.KODV, varchar of length 50, not
                        ' nullable, with the row's number so it pairs with that row's N_SCHET.
                        arLoad_Document(cnt).NameField = "SCHET__KODV"
                        arLoad_Document(cnt).NameColumn = "KODV"
                        arLoad_Document(cnt).NameTable = "SCHET"
                        arLoad_Document(cnt).Length = 50
                        arLoad_Document(cnt).Type = "varchar"
                        arLoad_Document(cnt).ISNull = 0
                        arLoad_Document(cnt).Value = KODV
                        arLoad_Document(cnt).Row = NumRow
                        arLoad_Document(cnt).PRExistInfoSchet = PRExistInfoSchet
                        arLoad_Document(cnt).PRExistInfoInPart = PRExistInfoInPart
                        arLoad_Document(cnt).PRExistInfoInPartBanks = PRExistInfoInPartBanks
                        arLoad_Document(cnt).PRExistInfoPS = PRExistInfoPS
                        arLoad_Document(cnt).PRExistInfoDogovor = PRExistInfoDogovor
                        arLoad_Document(cnt).PRExistInfoRazresh = PRExistInfoRazresh
                        arLoad_Document(cnt).PRExistInfoTransh = PRExistInfoTransh
                        arLoad_Document(cnt).PRExistInfoZaim = PRExistInfoZaim
                        arLoad_Document(cnt).PRExistInfoGraf_Plat = PRExistInfoGraf_Plat
                        arLoad_Document(cnt).PRExistInfoGraf_Vozvr = PRExistInfoGraf_Vozvr
                        arLoad_Document(cnt).LoadDoc = sTable

                    End If  ' ﾅｲ魹ｽ魹ｽ魹ｽ魹ｽﾚｳﾔｳ魹ｽﾑｮﾑｳﾔｷ don

                Next

            End If

        Next
        'ﾐ魹ｽ魹ｽ魹ｽ魹ｽ魹ｽﾕｬ魹ｽ魹ｽ 魹ｽ魹ｽ魹ｽﾎｳ魹ｽ魹ｽ 魹ｽ魹ｽﾐｭ魹ｽ魹ｽ魹ｽ
        For i = 0 To cnt
            ' After all passes, the flag values are written once more over every element from 0 to
            ' cnt, so each entry ends with the same set. With cnt at -1 this loop does nothing.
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


        ' Reached only when no definition failed. The array then holds cnt + 1 entries, or the
        ' single default element if none were added.
        FillArrayFieldsSPR_VAL_OPR = True
    End Function

End Class
