' For a Word form driven through late-bound automation, this reads bookmarked values and table
' rows and flattens them into an array of strLoad_Document entries, each with target table,
' column, database type, length, ISNull, text value and, for table cells, a row number. It walks
' WordDoc.Bookmarks three times: once for single "gbm" fields, once to gather and join the split
' PS number and date parts, and once for the four "bmTab" tables. Fixed DOG_ID, DOG_NPP and
' PRIZ_138 entries sit between the first two passes. Presence flags accumulate across all passes
' and are copied onto every entry at the end. A failed column lookup shows and logs an error
' through sw and exits early.
Partial Public Class FrmLoadWord
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True once every bookmark and mapped table cell has been listed. A failed lookup
    ''' exits early, so the result keeps its default False, and because arLoad_Document is ByRef the
    ''' caller still sees the entries appended before the failure. sTable is the table for bookmarks
    ''' that carry no "__" part, and it is stamped on every entry as LoadDoc.
    ''' </summary>
    Private Function FillArrayFieldsPS_138I_DopCheck(ByVal WordApp As Object, ByVal WordDoc As Object, ByVal FileName As String, ByRef arLoad_Document As strLoad_Document(), ByVal sTable As String) As Boolean
        Dim bRes As Boolean = False
        Dim TypeDB As String = ""
        Dim NameTable As String = ""
        Dim NameField As String = ""
        Dim Length As Integer = 0
        Dim ISNull As String = ""
        ' Bookmark and ItemBookmark are untyped because the Word objects are reached through late
        ' binding, so member names are resolved at run time.
        Dim Bookmark As Object
        ' cn is the index of the last filled entry. It starts at -1 so that the first append lands
        ' on index 0.
        Dim cn As Integer = -1
        ' Kvalk holds the text of the DOGOVOR__KVALK bookmark from the first pass; the ZAIM table
        ' pass later uses it as the value of an extra currency column.
        Dim Kvalk As String = ""

        Dim ItemBookmark As Object
        Dim Values As String = ""

        ' These hold the separate parts of the PS number (N_PS_*), the second number (N_PS_DR_*)
        ' and the date (D_PS_*); the second pass fills them and they are joined after it. Parts 9,
        ' 14, 19 and 21 have no holder because the "/" separators take those places.
        Dim n_ps_1 As String = ""
        Dim n_ps_2 As String = ""
        Dim n_ps_3 As String = ""
        Dim n_ps_4 As String = ""
        Dim n_ps_5 As String = ""
        Dim n_ps_6 As String = ""
        Dim n_ps_7 As String = ""
        Dim n_ps_8 As String = ""
        Dim n_ps_10 As String = ""
        Dim n_ps_11 As String = ""
        Dim n_ps_12 As String = ""
        Dim n_ps_13 As String = ""
        Dim n_ps_15 As String = ""
        Dim n_ps_16 As String = ""
        Dim n_ps_17 As String = ""
        Dim n_ps_18 As String = ""
        Dim n_ps_20 As String = ""
        Dim n_ps_22 As String = ""
        Dim n_ps_DR_1 As String = ""
        Dim n_ps_DR_2 As String = ""
        Dim n_ps_DR_3 As String = ""
        Dim n_ps_DR_4 As String = ""
        Dim n_ps_DR_5 As String = ""
        Dim n_ps_DR_6 As String = ""
        Dim n_ps_DR_7 As String = ""
        Dim n_ps_DR_8 As String = ""
        Dim n_ps_DR_10 As String = ""
        Dim n_ps_DR_11 As String = ""
        Dim n_ps_DR_12 As String = ""
        Dim n_ps_DR_13 As String = ""
        Dim n_ps_DR_15 As String = ""
        Dim n_ps_DR_16 As String = ""
        Dim n_ps_DR_17 As String = ""
        Dim n_ps_DR_18 As String = ""
        Dim n_ps_DR_20 As String = ""
        Dim n_ps_DR_22 As String = ""
        Dim D_PS_DAY As String = ""
        Dim D_PS_MONTH As String = ""
        Dim D_PS_YEAR As String = ""

        ' These flags are document-wide and only ever change from False to True during the passes.
        ' The final loop copies them onto every entry, so each entry reports the same set.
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

        bRes = False

        ' The array starts with one empty slot and cn at -1. The first append sets cn to 0 and
        ' ReDims to the same size, so that slot is overwritten rather than left as a blank entry.
        ReDim arLoad_Document(0)
        cn = -1

        ' First pass: each bookmark whose trimmed name begins with lowercase "gbm" is one field.
        ' Every bookmark name must be at least three characters long, because Substring(0, 3)
        ' raises an exception on shorter names.
        For Each Bookmark In WordDoc.Bookmarks
            If Bookmark.name.ToString().Trim().Substring(0, 3) = "gbm" Then

                ' Selecting the bookmark moves Word's selection so that WordApp.Selection.Text
                ' returns its contents. The document's selection is left on the last bookmark
                ' visited.
                WordDoc.Bookmarks(Bookmark.name.ToString().Trim()).Select()

                Values = Me.DeleteSystemSymbol(WordApp.Selection.Text, False)

                ' Splits the name after the three-character prefix. Without "__", IndexOf returns
                ' -1 (0 cannot occur after "gbm"), so the rest of the name is the field and sTable
                ' is the table. For example, in "gbmPS__N_DOPSOGL" IndexOf("__") is 5, the table
                ' is Substring(3, 2) = "PS" and the field is Substring(7, 9) = "N_DOPSOGL".
                If Bookmark.name.ToString().Trim().IndexOf("__") <= 0 Then
                    NameTable = sTable
                    NameField = Bookmark.Name.ToString().Trim().Substring(3, Bookmark.Name.ToString().Trim().Length - 3)
                Else
                    NameTable = Bookmark.Name.ToString().Trim().Substring(3, Bookmark.Name.ToString().Trim().IndexOf("__") - 3)
                    NameField = Bookmark.Name.ToString().Trim().Substring((Bookmark.Name.ToString().Trim().IndexOf("__") + 2), Bookmark.Name.ToString().Trim().Length - (Bookmark.Name.ToString().Trim().IndexOf("__") + 2))
                End If

                ' KVALK is captured before the filter below, so Kvalk is set whatever the filter
                ' decides.
                If NameTable = "DOGOVOR" And NameField = "KVALK" Then
                    Kvalk = Values
                End If

                ' The PS number and date parts are left to the second pass, which collects them.
                ' SYSTEM bookmarks are never listed.
                If NameTable <> "SYSTEM" And NameField.IndexOf("N_PS") <= 0 And NameField.IndexOf("D_PS") <= 0 And NameField.IndexOf("OGRN") <= 0 And NameField.IndexOf("N_PS_DR") <= 0 _
                    And NameField.IndexOf("INN") <= 0 And NameField.IndexOf("KPP") <= 0 _
                    And Not (NameTable = "PS" And (NameField Like "N_PS_#*" Or NameField Like "N_PS_DR_#*" Or NameField = "D_PS_DAY" Or NameField = "D_PS_MONTH" Or NameField = "D_PS_YEAR")) Then

                    'Информация про счета
                    If NameTable = "SCHET" Then
                        ' Only SCHET, IN_PART, IN_PART_BANKS and DOGOVOR raise a flag here. The
                        ' flag follows the table taken from the bookmark name, before the Select
                        ' Case below can retarget the field.
                        PRExistInfoSchet = True
                    ElseIf NameTable = "IN_PART" Then
                        PRExistInfoInPart = True
                        'Информация про банки
                    ElseIf NameTable = "IN_PART_BANKS" Then
                        PRExistInfoInPartBanks = True
                    ElseIf NameTable = "DOGOVOR" Then
                        PRExistInfoDogovor = True
                    End If

                    ' Known fields get fixed metadata and a forced target table that replaces the
                    ' table from the bookmark name: TELEX goes to RESIDENTS and the UPOLNOMR and
                    ' DOPSOGL fields go to PS. D_DOPSOGL is smalldatetime of length 10; the others
                    ' are varchar.
                    Select Case NameField
                        Case "TELEX"
                            TypeDB = "varchar"
                            Length = 40
                            ISNull = "0"
                            NameField = "TELEX"
                            NameTable = "RESIDENTS"

                        Case "DOL_UPOLNOMR1"
                            TypeDB = "varchar"
                            Length = 100
                            ISNull = "1"
                            NameField = "DOL_UPOLNOMR1"
                            NameTable = "PS"

                        Case "DOL_UPOLNOMR2"
                            TypeDB = "varchar"
                            Length = 100
                            ISNull = "1"
                            NameField = "DOL_UPOLNOMR2"
                            NameTable = "PS"

                        Case "FIO_UPOLNOMR1"
                            TypeDB = "varchar"
                            Length = 100
                            ISNull = "1"
                            NameField = "FIO_UPOLNOMR1"
                            NameTable = "PS"

                        Case "FIO_UPOLNOMR2"
                            TypeDB = "varchar"
                            Length = 100
                            ISNull = "1"
                            NameField = "FIO_UPOLNOMR2"
                            NameTable = "PS"

                        Case "D_DOPSOGL"
                            TypeDB = "smalldatetime"
                            Length = 10
                            ISNull = "1"
                            NameField = "D_DOPSOGL"
                            NameTable = "PS"

                        Case "N_DOPSOGL"
                            TypeDB = "varchar"
                            Length = 100
                            ISNull = "1"
                            NameField = "N_DOPSOGL"
                            NameTable = "PS"
                        ' A field named exactly "PS" assigns nothing. TypeDB, Length and ISNull
                        ' therefore keep the values left by the previous bookmark, or "", 0 and ""
                        ' when it is the first.
                        Case "PS"

                        Case Else
                            ' All other fields are looked up with GetTypeCurItemFromDBTable, which
                            ' is passed Length and ISNull. The Length < 0 test below relies on the
                            ' call setting Length, and the returned TypeDB text is appended to the
                            ' error message on failure.
                            TypeDB = GetTypeCurItemFromDBTable(NameField, NameTable, Length, ISNull)
                    End Select

                    ' On failure, the user sees a message naming the field and the file, and the
                    ' same text plus an abort line is written to sw. Exit Function then returns
                    ' False, and the entries added so far stay in arLoad_Document.
                    If Length < 0 Then
                        MsgError("Ошибка при разборе поля " & GetDescField(Bookmark.Name, sTable) & " из файла " & FileName & Chr(13) & Chr(10) & TypeDB, Me.Text)
                        WriteError(sw, "Ошибка при разборе поля " & GetDescField(Bookmark.Name, sTable) & " из файла " & FileName, TypeDB)
                        WriteTab(sw)
                        WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                        Exit Function
                    End If

                    'Вводим в массив
                    cn = cn + 1

                    ' ReDim Preserve grows the array by one slot per entry, so the upper bound
                    ' always equals cn.
                    ReDim Preserve arLoad_Document(cn)

                    ' NameField keeps the bookmark name minus "gbm", table prefix included (for
                    ' example "PS__N_DOPSOGL"). NameColumn and NameTable hold the possibly
                    ' retargeted column and table.
                    arLoad_Document(cn).NameField = Bookmark.Name.ToString().Trim().Substring(3, Bookmark.Name.ToString().Trim().Length - 3)
                    arLoad_Document(cn).NameColumn = NameField
                    arLoad_Document(cn).NameTable = NameTable
                    arLoad_Document(cn).Length = Length
                    arLoad_Document(cn).Type = TypeDB
                    arLoad_Document(cn).ISNull = ISNull
                    arLoad_Document(cn).Value = Values

                    ' The flags are cleared on each entry here and overwritten with the
                    ' document-wide values after all passes.
                    arLoad_Document(cn).PRExistInfoSchet = False
                    arLoad_Document(cn).PRExistInfoInPart = False
                    arLoad_Document(cn).PRExistInfoInPartBanks = False
                    arLoad_Document(cn).PRExistInfoPS = False
                    arLoad_Document(cn).PRExistInfoDogovor = False
                    arLoad_Document(cn).PRExistInfoRazresh = False
                    arLoad_Document(cn).PRExistInfoTransh = False
                    arLoad_Document(cn).PRExistInfoZaim = False
                    arLoad_Document(cn).PRExistInfoGraf_Plat = False
                    arLoad_Document(cn).PRExistInfoGraf_Vozvr = False

                    arLoad_Document(cn).LoadDoc = sTable

                End If

            End If

        Next

        ' Three fixed PS entries are added on every run that gets this far, whatever the document
        ' holds: DOG_ID and DOG_NPP as int with value "0", then PRIZ_138 as char of length 1 with
        ' value "1".
        cn = cn + 1

        ReDim Preserve arLoad_Document(cn)

        arLoad_Document(cn).NameField = "DOG_ID"
        arLoad_Document(cn).NameColumn = "DOG_ID"
        arLoad_Document(cn).NameTable = "PS"
        arLoad_Document(cn).Length = 20
        arLoad_Document(cn).Type = "int"
        arLoad_Document(cn).ISNull = 0
        arLoad_Document(cn).Value = "0"

        arLoad_Document(cn).PRExistInfoSchet = False
        arLoad_Document(cn).PRExistInfoInPart = False
        arLoad_Document(cn).PRExistInfoInPartBanks = False
        arLoad_Document(cn).PRExistInfoPS = False
        arLoad_Document(cn).PRExistInfoDogovor = False
        arLoad_Document(cn).PRExistInfoRazresh = False
        arLoad_Document(cn).PRExistInfoTransh = False
        arLoad_Document(cn).PRExistInfoZaim = False
        arLoad_Document(cn).PRExistInfoGraf_Plat = False
        arLoad_Document(cn).PRExistInfoGraf_Vozvr = False

        arLoad_Document(cn).LoadDoc = sTable

        cn = cn + 1

        ReDim Preserve arLoad_Document(cn)

        arLoad_Document(cn).NameField = "DOG_NPP"
        arLoad_Document(cn).NameColumn = "DOG_NPP"
        arLoad_Document(cn).NameTable = "PS"
        arLoad_Document(cn).Length = 20
        arLoad_Document(cn).Type = "int"
        arLoad_Document(cn).ISNull = 0
        arLoad_Document(cn).Value = "0"

        arLoad_Document(cn).PRExistInfoSchet = False
        arLoad_Document(cn).PRExistInfoInPart = False
        arLoad_Document(cn).PRExistInfoInPartBanks = False
        arLoad_Document(cn).PRExistInfoPS = False
        arLoad_Document(cn).PRExistInfoDogovor = False
        arLoad_Document(cn).PRExistInfoRazresh = False
        arLoad_Document(cn).PRExistInfoTransh = False
        arLoad_Document(cn).PRExistInfoZaim = False
        arLoad_Document(cn).PRExistInfoGraf_Plat = False
        arLoad_Document(cn).PRExistInfoGraf_Vozvr = False

        arLoad_Document(cn).LoadDoc = sTable

        cn = cn + 1

        ReDim Preserve arLoad_Document(cn)

        ' This NameField uses the "PS__" form of a bookmark entry, while DOG_ID and DOG_NPP above
        ' carry no table prefix.
        arLoad_Document(cn).NameField = "PS__PRIZ_138"
        arLoad_Document(cn).NameColumn = "PRIZ_138"
        arLoad_Document(cn).NameTable = "PS"
        arLoad_Document(cn).Length = 1
        arLoad_Document(cn).Type = "char"
        arLoad_Document(cn).ISNull = 0
        arLoad_Document(cn).Value = "1"

        arLoad_Document(cn).PRExistInfoSchet = False
        arLoad_Document(cn).PRExistInfoInPart = False
        arLoad_Document(cn).PRExistInfoInPartBanks = False
        arLoad_Document(cn).PRExistInfoPS = False
        arLoad_Document(cn).PRExistInfoDogovor = False
        arLoad_Document(cn).PRExistInfoRazresh = False
        arLoad_Document(cn).PRExistInfoTransh = False
        arLoad_Document(cn).PRExistInfoZaim = False
        arLoad_Document(cn).PRExistInfoGraf_Plat = False
        arLoad_Document(cn).PRExistInfoGraf_Vozvr = False

        arLoad_Document(cn).LoadDoc = sTable

        ' Second pass: the same gbm bookmarks are selected and read again, split with the same
        ' "__" rule, and only the PS number and date parts are kept.
        For Each Bookmark In WordDoc.Bookmarks
            If Bookmark.name.ToString().Trim().Substring(0, 3) = "gbm" Then

                WordDoc.Bookmarks(Bookmark.name.ToString().Trim()).Select()

                Values = Me.DeleteSystemSymbol(WordApp.Selection.Text, False)

                If Bookmark.name.ToString().Trim().IndexOf("__") <= 0 Then
                    NameTable = sTable
                    NameField = Bookmark.Name.ToString().Trim().Substring(3, Bookmark.Name.ToString().Trim().Length - 3)
                Else
                    NameTable = Bookmark.Name.ToString().Trim().Substring(3, Bookmark.Name.ToString().Trim().IndexOf("__") - 3)
                    NameField = Bookmark.Name.ToString().Trim().Substring((Bookmark.Name.ToString().Trim().IndexOf("__") + 2), Bookmark.Name.ToString().Trim().Length - (Bookmark.Name.ToString().Trim().IndexOf("__") + 2))
                End If

                ' Unlike the first pass, IndexOf >= 0 accepts a match at any position. Only the
                ' exact part names in the Select Case are stored, so OGRN, INN and KPP fields pass
                ' this test but nothing is kept from them here.
                If NameTable = "PS" And (NameField.IndexOf("N_PS") >= 0 Or NameField.IndexOf("D_PS") >= 0 Or NameField.IndexOf("OGRN") >= 0 Or NameField.IndexOf("N_PS_DR") >= 0 _
                    Or NameField.IndexOf("INN") >= 0 Or NameField.IndexOf("KPP") >= 0) Then

                    ' Each part overwrites its holder. If two bookmarks resolve to the same part
                    ' name, the one enumerated last wins.
                    Select Case NameField
                        Case "N_PS_1"
                            n_ps_1 = Values
                        Case "N_PS_2"
                            n_ps_2 = Values
                        Case "N_PS_3"
                            n_ps_3 = Values
                        Case "N_PS_4"
                            n_ps_4 = Values
                        Case "N_PS_5"
                            n_ps_5 = Values
                        Case "N_PS_6"
                            n_ps_6 = Values
                        Case "N_PS_7"
                            n_ps_7 = Values
                        Case "N_PS_8"
                            n_ps_8 = Values
                        Case "N_PS_10"
                            n_ps_10 = Values
                        Case "N_PS_11"
                            n_ps_11 = Values
                        Case "N_PS_12"
                            n_ps_12 = Values
                        Case "N_PS_13"
                            n_ps_13 = Values
                        Case "N_PS_15"
                            n_ps_15 = Values
                        Case "N_PS_16"
                            n_ps_16 = Values
                        Case "N_PS_17"
                            n_ps_17 = Values
                        Case "N_PS_18"
                            n_ps_18 = Values
                        Case "N_PS_20"
                            n_ps_20 = Values
                        Case "N_PS_22"
                            n_ps_22 = Values

                        Case "N_PS_DR_1"
                            n_ps_DR_1 = Values
                        Case "N_PS_DR_2"
                            n_ps_DR_2 = Values
                        Case "N_PS_DR_3"
                            n_ps_DR_3 = Values
                        Case "N_PS_DR_4"
                            n_ps_DR_4 = Values
                        Case "N_PS_DR_5"
                            n_ps_DR_5 = Values
                        Case "N_PS_DR_6"
                            n_ps_DR_6 = Values
                        Case "N_PS_DR_7"
                            n_ps_DR_7 = Values
                        Case "N_PS_DR_8"
                            n_ps_DR_8 = Values
                        Case "N_PS_DR_10"
                            n_ps_DR_10 = Values
                        Case "N_PS_DR_11"
                            n_ps_DR_11 = Values
                        Case "N_PS_DR_12"
                            n_ps_DR_12 = Values
                        Case "N_PS_DR_13"
                            n_ps_DR_13 = Values
                        Case "N_PS_DR_15"
                            n_ps_DR_15 = Values
                        Case "N_PS_DR_16"
                            n_ps_DR_16 = Values
                        Case "N_PS_DR_17"
                            n_ps_DR_17 = Values
                        Case "N_PS_DR_18"
                            n_ps_DR_18 = Values
                        Case "N_PS_DR_20"
                            n_ps_DR_20 = Values
                        Case "N_PS_DR_22"
                            n_ps_DR_22 = Values

                        Case "D_PS_DAY"
                            D_PS_DAY = Values
                        Case "D_PS_MONTH"
                            D_PS_MONTH = Values
                        Case "D_PS_YEAR"
                            D_PS_YEAR = Values

                    End Select
                End If
            End If
        Next

        ' The PS number is joined as parts 1-8, "/", 10-13, "/", 15-18, "/", 20, "/", 22. With one
        ' character per part that is 8 + 1 + 4 + 1 + 4 + 1 + 1 + 1 + 1 = 22 characters, the Length
        ' recorded below. With no parts found the value is "////", and the entry is still added.
        Dim str As String = n_ps_1 & n_ps_2 & n_ps_3 & n_ps_4 & n_ps_5 & n_ps_6 & n_ps_7 & n_ps_8 & "/" & n_ps_10 & n_ps_11 & n_ps_12 & n_ps_13 & "/" & n_ps_15 & n_ps_16 & n_ps_17 & n_ps_18 & "/" & n_ps_20 & "/" & n_ps_22

        TypeDB = "char"
        Length = 22
        ISNull = "0"

        ' N_PS is always listed, as char of length 22 with ISNull "0".
        cn = cn + 1

        ReDim Preserve arLoad_Document(cn)

        arLoad_Document(cn).NameField = "PS__N_PS"
        arLoad_Document(cn).NameColumn = "N_PS"
        arLoad_Document(cn).NameTable = "PS"
        arLoad_Document(cn).Length = Length
        arLoad_Document(cn).Type = TypeDB
        arLoad_Document(cn).ISNull = ISNull
        arLoad_Document(cn).Value = str

        arLoad_Document(cn).PRExistInfoSchet = False
        arLoad_Document(cn).PRExistInfoInPart = False
        arLoad_Document(cn).PRExistInfoInPartBanks = False
        arLoad_Document(cn).PRExistInfoPS = False
        arLoad_Document(cn).PRExistInfoDogovor = False
        arLoad_Document(cn).PRExistInfoRazresh = False
        arLoad_Document(cn).PRExistInfoTransh = False
        arLoad_Document(cn).PRExistInfoZaim = False
        arLoad_Document(cn).PRExistInfoGraf_Plat = False
        arLoad_Document(cn).PRExistInfoGraf_Vozvr = False

        arLoad_Document(cn).LoadDoc = sTable

        ' N_PS_DR is listed only when at least one of its parts is non-blank after Trim. It is
        ' joined in the same pattern as N_PS and recorded as varchar of length 22 with ISNull "1".
        If n_ps_DR_10.Trim().Length > 0 Or n_ps_DR_11.Trim().Length > 0 Or n_ps_DR_12.Trim().Length > 0 Or n_ps_DR_13.Trim().Length > 0 _
            Or n_ps_DR_15.Trim().Length > 0 Or n_ps_DR_16.Trim().Length > 0 Or n_ps_DR_17.Trim().Length > 0 Or n_ps_DR_18.Trim().Length > 0 _
            Or n_ps_DR_20.Trim().Length > 0 Or n_ps_DR_22.Trim().Length > 0 Or n_ps_DR_1.Trim().Length > 0 Or n_ps_DR_2.Trim().Length > 0 _
            Or n_ps_DR_3.Trim().Length > 0 Or n_ps_DR_4.Trim().Length > 0 Or n_ps_DR_5.Trim().Length > 0 Or n_ps_DR_6.Trim().Length > 0 _
            Or n_ps_DR_7.Trim().Length > 0 Or n_ps_DR_8.Trim().Length > 0 Then

            str = n_ps_DR_1 & n_ps_DR_2 & n_ps_DR_3 & n_ps_DR_4 & n_ps_DR_5 & n_ps_DR_6 & n_ps_DR_7 & n_ps_DR_8 & "/" & n_ps_DR_10 & n_ps_DR_11 & n_ps_DR_12 & n_ps_DR_13 _
                & "/" & n_ps_DR_15 & n_ps_DR_16 & n_ps_DR_17 & n_ps_DR_18 & "/" & n_ps_DR_20 & "/" & n_ps_DR_22

            TypeDB = "varchar"
            Length = 22
            ISNull = "1"

            cn = cn + 1

            ReDim Preserve arLoad_Document(cn)

            arLoad_Document(cn).NameField = "PS__N_PS_DR"
            arLoad_Document(cn).NameColumn = "N_PS_DR"
            arLoad_Document(cn).NameTable = "PS"
            arLoad_Document(cn).Length = Length
            arLoad_Document(cn).Type = TypeDB
            arLoad_Document(cn).ISNull = ISNull
            arLoad_Document(cn).Value = str

            arLoad_Document(cn).PRExistInfoSchet = False
            arLoad_Document(cn).PRExistInfoInPart = False
            arLoad_Document(cn).PRExistInfoInPartBanks = False
            arLoad_Document(cn).PRExistInfoPS = False
            arLoad_Document(cn).PRExistInfoDogovor = False
            arLoad_Document(cn).PRExistInfoRazresh = False
            arLoad_Document(cn).PRExistInfoTransh = False
            arLoad_Document(cn).PRExistInfoZaim = False
            arLoad_Document(cn).PRExistInfoGraf_Plat = False
            arLoad_Document(cn).PRExistInfoGraf_Vozvr = False

            arLoad_Document(cn).LoadDoc = sTable

        End If

        ' D_PS is listed when any of day, month or year is non-blank, and the parts are joined
        ' with dots. A two-digit day and month and a four-digit year give 2 + 1 + 2 + 1 + 4 = 10
        ' characters. A blank part still keeps its dots, so a year alone becomes "..YYYY".
        If D_PS_DAY.Trim().Length > 0 Or D_PS_MONTH.Trim().Length > 0 Or D_PS_YEAR.Trim().Length > 0 Then
            str = D_PS_DAY & "." & D_PS_MONTH & "." & D_PS_YEAR

            TypeDB = "smalldatetime"
            Length = 10
            ISNull = "1"

            cn = cn + 1

            ReDim Preserve arLoad_Document(cn)

            arLoad_Document(cn).NameField = "PS__D_PS"
            arLoad_Document(cn).NameColumn = "D_PS"
            arLoad_Document(cn).NameTable = "PS"
            arLoad_Document(cn).Length = Length
            arLoad_Document(cn).Type = TypeDB
            arLoad_Document(cn).ISNull = ISNull
            arLoad_Document(cn).Value = str

            arLoad_Document(cn).PRExistInfoSchet = False
            arLoad_Document(cn).PRExistInfoInPart = False
            arLoad_Document(cn).PRExistInfoInPartBanks = False
            arLoad_Document(cn).PRExistInfoPS = False
            arLoad_Document(cn).PRExistInfoDogovor = False
            arLoad_Document(cn).PRExistInfoRazresh = False
            arLoad_Document(cn).PRExistInfoTransh = False
            arLoad_Document(cn).PRExistInfoZaim = False
            arLoad_Document(cn).PRExistInfoGraf_Plat = False
            arLoad_Document(cn).PRExistInfoGraf_Vozvr = False

            arLoad_Document(cn).LoadDoc = sTable

        End If

        ' Table-pass state: RowCurrentTable is the row number written to entries, CurrentRow is
        ' the Word row it was last advanced for, and PRExistInfoInTable records whether the
        ' current row has any text.
        Dim InfoData As String = ""

        Dim iPokaz As Integer = 0
        Dim RowCurrentTable As Integer = 0
        Dim CurrentRow As Integer = 0

        Dim Paramstr As String = ""
        Dim RowInf As Integer
        Dim ColInfo As Integer
        Dim PRExistInfoInTable As Boolean = False

        ' Third pass: a bookmark whose name contains "bmTab" is matched case-insensitively against
        ' four known tables. The table is then reached by selecting that bookmark under its fixed
        ' mixed-case name and taking the first table in the selection. Any other bmTab bookmark is
        ' ignored.
        For Each ItemBookmark In WordDoc.Bookmarks
            If ItemBookmark.name.ToString().Trim().IndexOf("bmTab") >= 0 Then
                InfoData = ItemBookmark.NAME.ToString().Trim().ToUpper()

                'Информация про участников
                If InfoData = "bmTabIN_PART".ToUpper() Then
                    WordDoc.Bookmarks("bmTabIN_PART").Select()

                    Dim Table
                    Table = WordApp.Selection.Tables.Item(1)

                    ' This is the participants table, loaded into IN_PART with data from row 4.
                    NameTable = "IN_PART"

                    ' Numbering starts at 1, tied to the first data row 4, so a filled row 4 keeps
                    ' number 1 and each later non-blank row adds one. For example, if row 4 is
                    ' blank and rows 5 and 7 are filled, row 5 gets 2 and row 7 gets 3. Empty rows
                    ' neither advance the number nor list anything.
                    RowCurrentTable = 1

                    CurrentRow = 4
                    Dim RowCount As Integer = Table.Rows.Count()

                    For RowInf = 4 To RowCount
                        PRExistInfoInTable = False

                        'проверка
                        Dim ColumnCount As Integer = Table.Columns.Count()
                        ' The check reads the cells from column 1 onward and stops at the first
                        ' one that still has text after DeleteSystemSymbol and Trim.
                        For ColInfo = 1 To ColumnCount
                            Paramstr = Me.DeleteSystemSymbol(Table.Cell(RowInf, ColInfo).Range.Text, False)

                            If Paramstr.Trim().Length > 0 Then
                                PRExistInfoInTable = True
                                Exit For
                            End If
                        Next

                        If PRExistInfoInTable Then
                            ColumnCount = Table.Columns.Count()
                            ' Filled rows are read cell by cell in column order. RowCurrentTable
                            ' advances on the first cell of a new row, so every entry from that
                            ' row shares one number.
                            For ColInfo = 1 To ColumnCount
                                Paramstr = ""

                                Paramstr = Me.DeleteSystemSymbol(Table.Cell(RowInf, ColInfo).Range.Text, False)

                                If CurrentRow <> RowInf Then
                                    RowCurrentTable = RowCurrentTable + 1
                                    CurrentRow = RowInf
                                End If

                                ' PRExistInfoInPart may already be True from first-pass IN_PART
                                ' bookmarks, and once True it stays True, so every later mapped
                                ' cell is listed even when blank. While it is still False, a blank
                                ' mapped cell before the first filled cell is not listed.
                                If Paramstr.Trim().Length > 0 Then
                                    PRExistInfoInPart = True
                                End If

                                NameField = ""

                                ' Only column 1 (NAMEP) and column 3 (KODS) are loaded. The other
                                ' columns leave NameField empty and are skipped by the test below.
                                Select Case ColInfo
                                    Case 1
                                        NameField = "NAMEP"
                                    Case 3
                                        NameField = "KODS"

                                End Select

                                'Выбираем параметры из текущего БД (поля)
                                If NameField.Trim().Length > 0 Then
                                    ' The lookup runs again for every mapped cell of every row,
                                    ' even though table and column stay the same across rows.
                                    TypeDB = GetTypeCurItemFromDBTable(NameField, NameTable, Length, ISNull)
                                    If Length < 0 Then
                                        MsgError("Ошибка при разборе поля " & GetDescField(NameField, NameTable) & " из файла " & FileName & Chr(13) & Chr(10) & TypeDB, Me.Text)
                                        WriteError(sw, "Ошибка при разборе поля " & GetDescField(NameField, NameTable) & " из файла " & FileName, TypeDB)
                                        WriteTab(sw)
                                        WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                                        Exit Function
                                    End If

                                    'Вводим в массив
                                    If PRExistInfoInPart Then
                                        cn = cn + 1

                                        ReDim Preserve arLoad_Document(cn)

                                        ' NameField takes the "TABLE__FIELD" form so that table
                                        ' entries match the bookmark entries, and Row ties the
                                        ' cell to its table row.
                                        arLoad_Document(cn).NameField = NameTable & "__" & NameField
                                        arLoad_Document(cn).NameColumn = NameField
                                        arLoad_Document(cn).NameTable = NameTable
                                        arLoad_Document(cn).Length = Length
                                        arLoad_Document(cn).Type = TypeDB
                                        arLoad_Document(cn).ISNull = ISNull
                                        arLoad_Document(cn).Value = Paramstr
                                        arLoad_Document(cn).Row = RowCurrentTable

                                        arLoad_Document(cn).PRExistInfoSchet = False
                                        arLoad_Document(cn).PRExistInfoInPart = False
                                        arLoad_Document(cn).PRExistInfoInPartBanks = False
                                        arLoad_Document(cn).PRExistInfoPS = False
                                        arLoad_Document(cn).PRExistInfoDogovor = False
                                        arLoad_Document(cn).PRExistInfoRazresh = False
                                        arLoad_Document(cn).PRExistInfoTransh = False
                                        arLoad_Document(cn).PRExistInfoZaim = False
                                        arLoad_Document(cn).PRExistInfoGraf_Plat = False
                                        arLoad_Document(cn).PRExistInfoGraf_Vozvr = False

                                        arLoad_Document(cn).LoadDoc = sTable
                                    End If

                                End If

                            Next

                            ' Each non-blank row also gets a PARTNER_ID int entry with value "0"
                            ' and the same Row. It is added even when none of that row's cells
                            ' were listed.
                            cn = cn + 1

                            ReDim Preserve arLoad_Document(cn)

                            arLoad_Document(cn).NameField = "PARTNER_ID"
                            arLoad_Document(cn).NameColumn = "PARTNER_ID"
                            arLoad_Document(cn).NameTable = "IN_PART"
                            arLoad_Document(cn).Length = 20
                            arLoad_Document(cn).Type = "int"
                            arLoad_Document(cn).ISNull = 0
                            arLoad_Document(cn).Value = "0"
                            arLoad_Document(cn).Row = RowCurrentTable

                            arLoad_Document(cn).PRExistInfoSchet = False
                            arLoad_Document(cn).PRExistInfoInPart = False
                            arLoad_Document(cn).PRExistInfoInPartBanks = False
                            arLoad_Document(cn).PRExistInfoPS = False
                            arLoad_Document(cn).PRExistInfoDogovor = False
                            arLoad_Document(cn).PRExistInfoRazresh = False
                            arLoad_Document(cn).PRExistInfoTransh = False
                            arLoad_Document(cn).PRExistInfoZaim = False
                            arLoad_Document(cn).PRExistInfoGraf_Plat = False
                            arLoad_Document(cn).PRExistInfoGraf_Vozvr = False

                            arLoad_Document(cn).LoadDoc = sTable

                        End If

                    Next

                ElseIf InfoData = "bmTabTransh".ToUpper() Then
                    ' This is the tranche table, loaded into TRANSH with data from row 4; column 1
                    ' is never read.
                    WordDoc.Bookmarks("bmTabTransh").Select()
                    Dim Table
                    Table = WordApp.Selection.Tables.Item(1)

                    NameTable = "TRANSH"


                    RowCurrentTable = 1

                    CurrentRow = 4
                    Dim RowCount As Integer = Table.Rows.Count()
                    For RowInf = 4 To RowCount
                        PRExistInfoInTable = False

                        'проверка
                        Dim ColumnCount As Integer = Table.Columns.Count()
                        ' This check has no Exit For, so it reads every cell of the row even after
                        ' finding text.
                        For ColInfo = 2 To ColumnCount
                            Paramstr = Me.DeleteSystemSymbol(Table.Cell(RowInf, ColInfo).Range.Text, False)

                            If Paramstr.Trim().Length > 0 Then
                                PRExistInfoInTable = True
                            End If
                        Next

                        If PRExistInfoInTable Then
                            ColumnCount = Table.Columns.Count()
                            For ColInfo = 2 To ColumnCount
                                Paramstr = ""

                                Paramstr = Me.DeleteSystemSymbol(Table.Cell(RowInf, ColInfo).Range.Text, False)

                                If CurrentRow <> RowInf Then
                                    RowCurrentTable = RowCurrentTable + 1
                                    CurrentRow = RowInf
                                End If

                                If Paramstr.Trim().Length > 0 Then
                                    PRExistInfoTransh = True
                                End If

                                ' Columns 2 to 5 map to VALK, SUM_TR, KODP and D_OZHID in TRANSH,
                                ' and the database lookup runs for each cell read.
                                Select Case ColInfo
                                    Case 2
                                        NameField = "VALK"
                                    Case 3
                                        NameField = "SUM_TR"
                                    Case 4
                                        NameField = "KODP"
                                    Case 5
                                        NameField = "D_OZHID"
                                End Select

                                'Выбираем параметры из текущего БД (поля)
                                TypeDB = GetTypeCurItemFromDBTable(NameField, NameTable, Length, ISNull)
                                If Length < 0 Then
                                    MsgError("Ошибка при разборе поля " & GetDescField(NameField, NameTable) & " из файла " & FileName & Chr(13) & Chr(10) & TypeDB, Me.Text)
                                    WriteError(sw, "Ошибка при разборе поля " & GetDescField(NameField, NameTable) & " из файла " & FileName, TypeDB)
                                    WriteTab(sw)
                                    WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                                    Exit Function
                                End If

                                ' PRExistInfoTransh starts False and is not set by the first pass.
                                ' Blank cells before the first filled TRANSH cell are therefore
                                ' dropped, and every later cell, blank or not, is listed.
                                If PRExistInfoTransh Then
                                    cn = cn + 1

                                    ReDim Preserve arLoad_Document(cn)

                                    arLoad_Document(cn).NameField = NameTable & "__" & NameField
                                    arLoad_Document(cn).NameColumn = NameField
                                    arLoad_Document(cn).NameTable = NameTable
                                    arLoad_Document(cn).Length = Length
                                    arLoad_Document(cn).Type = TypeDB
                                    arLoad_Document(cn).ISNull = ISNull
                                    arLoad_Document(cn).Value = Paramstr
                                    arLoad_Document(cn).Row = RowCurrentTable

                                    arLoad_Document(cn).PRExistInfoSchet = False
                                    arLoad_Document(cn).PRExistInfoInPart = False
                                    arLoad_Document(cn).PRExistInfoInPartBanks = False
                                    arLoad_Document(cn).PRExistInfoPS = False
                                    arLoad_Document(cn).PRExistInfoDogovor = False
                                    arLoad_Document(cn).PRExistInfoRazresh = False
                                    arLoad_Document(cn).PRExistInfoTransh = False
                                    arLoad_Document(cn).PRExistInfoZaim = False
                                    arLoad_Document(cn).PRExistInfoGraf_Plat = False
                                    arLoad_Document(cn).PRExistInfoGraf_Vozvr = False

                                    arLoad_Document(cn).LoadDoc = sTable

                                End If
                            Next

                        End If

                    Next

                ElseIf InfoData = "bmTabF2_R95".ToUpper() Then

                    ' Займы
                    WordDoc.Bookmarks("bmTabF2_R95").Select()
                    ' This is the loan table (bmTabF2_R95), with data from row 3 and column 1
                    ' never read.
                    Dim Table
                    Table = WordApp.Selection.Tables.Item(1)


                    RowCurrentTable = 1

                    CurrentRow = 3
                    Dim RowCount As Integer = Table.Rows.Count()
                    For RowInf = 3 To RowCount
                        PRExistInfoInTable = False

                        'проверка
                        Dim ColumnCount As Integer = Table.Columns.Count()
                        For ColInfo = 2 To ColumnCount
                            Paramstr = Me.DeleteSystemSymbol(Table.Cell(RowInf, ColInfo).Range.Text, False)

                            If Paramstr.Trim().Length > 0 Then
                                PRExistInfoInTable = True
                            End If
                        Next

                        If PRExistInfoInTable Then
                            ColumnCount = Table.Columns.Count()
                            ' The loop runs one step past the last real column. That extra step
                            ' reads no cell and takes Kvalk instead, but only once PRExistInfoZaim
                            ' is True. With a five-column table the extra step is column 6, which
                            ' maps to VALK, so each listed row gets the currency from the
                            ' DOGOVOR__KVALK bookmark.
                            For ColInfo = 2 To ColumnCount + 1
                                Paramstr = ""


                                If ColInfo <> Table.Columns.Count() + 1 Then
                                    Paramstr = Me.DeleteSystemSymbol(Table.Cell(RowInf, ColInfo).Range.Text, False)
                                Else
                                    If PRExistInfoZaim Then
                                        Paramstr = Kvalk
                                    End If

                                End If

                                ' RowCurrentTable advances on the first column of each new row, as
                                ' in the other tables.
                                If CurrentRow <> RowInf Then
                                    RowCurrentTable = RowCurrentTable + 1
                                    CurrentRow = RowInf
                                End If

                                If Paramstr.Trim().Length > 0 Then
                                    PRExistInfoZaim = True
                                End If

                                ' NameTable is reset to ZAIM on every step because columns 2 and 3
                                ' switch it to ZAIM_DOP_INFO.
                                NameTable = "ZAIM"

                                Select Case ColInfo
                                    ' Columns 2 and 3 get fixed metadata for ZAIM_DOP_INFO
                                    ' (varchar of length 300 and char of length 3, ISNull "1")
                                    ' without a database lookup. Columns 4 to 6 are looked up in
                                    ' ZAIM.
                                    Case 2
                                        NameTable = "ZAIM_DOP_INFO"
                                        NameField = "NAMEP"
                                        Length = 300
                                        ISNull = "1"
                                        TypeDB = "varchar"
                                    Case 3
                                        NameTable = "ZAIM_DOP_INFO"
                                        NameField = "KODS"
                                        Length = 3
                                        ISNull = "1"
                                        TypeDB = "char"
                                    Case 4
                                        ' Сумма пени за просрочку возврата займа
                                        NameField = "SUMP"
                                        TypeDB = GetTypeCurItemFromDBTable(NameField, NameTable, Length, ISNull)
                                    Case 5
                                        'Ставка пени, %
                                        NameField = "SUM_PROC"
                                        TypeDB = GetTypeCurItemFromDBTable(NameField, NameTable, Length, ISNull)
                                    Case 6
                                        'Валюта
                                        NameField = "VALK"
                                        TypeDB = GetTypeCurItemFromDBTable(NameField, NameTable, Length, ISNull)

                                End Select

                                ' For columns 2 and 3 Length was just set to a positive number, so
                                ' a negative value here comes from a ZAIM lookup.
                                If Length < 0 Then
                                    MsgError("Ошибка при разборе поля " & GetDescField(NameField, NameTable) & " из файла " & FileName & Chr(13) & Chr(10) & TypeDB, Me.Text)
                                    WriteError(sw, "Ошибка при разборе поля " & GetDescField(NameField, NameTable) & " из файла " & FileName, TypeDB)
                                    WriteTab(sw)
                                    WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                                    Exit Function
                                End If

                                ' As with the other tables, PRExistInfoZaim is document-wide. Once
                                ' any ZAIM cell has had text, later cells are listed even when
                                ' blank.
                                If PRExistInfoZaim Then
                                    cn = cn + 1

                                    ReDim Preserve arLoad_Document(cn)

                                    arLoad_Document(cn).NameField = NameTable & "__" & NameField
                                    arLoad_Document(cn).NameColumn = NameField
                                    arLoad_Document(cn).NameTable = NameTable
                                    arLoad_Document(cn).Length = Length
                                    arLoad_Document(cn).Type = TypeDB
                                    arLoad_Document(cn).ISNull = ISNull
                                    arLoad_Document(cn).Value = Paramstr
                                    arLoad_Document(cn).Row = RowCurrentTable

                                    arLoad_Document(cn).PRExistInfoSchet = False
                                    arLoad_Document(cn).PRExistInfoInPart = False
                                    arLoad_Document(cn).PRExistInfoInPartBanks = False
                                    arLoad_Document(cn).PRExistInfoPS = False
                                    arLoad_Document(cn).PRExistInfoDogovor = False
                                    arLoad_Document(cn).PRExistInfoRazresh = False
                                    arLoad_Document(cn).PRExistInfoTransh = False
                                    arLoad_Document(cn).PRExistInfoZaim = False
                                    arLoad_Document(cn).PRExistInfoGraf_Plat = False
                                    arLoad_Document(cn).PRExistInfoGraf_Vozvr = False

                                    arLoad_Document(cn).LoadDoc = sTable
                                End If

                            Next

                        End If

                    Next

                ElseIf InfoData = "bmTabF2_R92".ToUpper() Then
                    ' This table is loaded into GRAF_VOZVR with data from row 5; column 1 is never
                    ' read.
                    WordDoc.Bookmarks("bmTabF2_R92").Select()

                    Dim Table
                    Table = WordApp.Selection.Tables.Item(1)

                    RowCurrentTable = 1

                    ' Numbering starts at 1, tied to the first data row 5, by the same rule as the
                    ' participants table.
                    CurrentRow = 5
                    Dim RowCount As Integer = Table.Rows.Count()
                    For RowInf = 5 To RowCount
                        PRExistInfoInTable = False

                        'проверка
                        Dim ColumnCount As Integer = Table.Columns.Count()
                        For ColInfo = 2 To ColumnCount
                            Paramstr = Me.DeleteSystemSymbol(Table.Cell(RowInf, ColInfo).Range.Text, False)

                            If Paramstr.Trim().Length > 0 Then
                                PRExistInfoInTable = True
                            End If
                        Next

                        If PRExistInfoInTable Then
                            ColumnCount = Table.Columns.Count()
                            For ColInfo = 2 To ColumnCount
                                Paramstr = Me.DeleteSystemSymbol(Table.Cell(RowInf, ColInfo).Range.Text, False)

                                If CurrentRow <> RowInf Then
                                    RowCurrentTable = RowCurrentTable + 1
                                    CurrentRow = RowInf
                                End If

                                If Paramstr.Trim().Length > 0 Then
                                    PRExistInfoGraf_Vozvr = True
                                End If

                                NameTable = "GRAF_VOZVR"
                                ' NameField is cleared for every cell, so columns past 7 map to
                                ' nothing and are skipped.
                                NameField = ""

                                ' Columns 2 to 7 map to VALK, D_VOZV, SUM_VOZV, D_PROC, SUM_PROC
                                ' and OS_USL.
                                Select Case ColInfo
                                    Case 2
                                        NameField = "VALK"
                                    Case 3
                                        NameField = "D_VOZV"
                                    Case 4
                                        NameField = "SUM_VOZV"
                                    Case 5
                                        NameField = "D_PROC"
                                    Case 6
                                        NameField = "SUM_PROC"
                                    Case 7
                                        NameField = "OS_USL"
                                End Select

                                'Выбираем параметры из текущего БД (поля)

                                If NameField.Trim().Length > 0 Then
                                    TypeDB = GetTypeCurItemFromDBTable(NameField, NameTable, Length, ISNull)

                                    If Length < 0 Then
                                        MsgError("Ошибка при разборе поля " & GetDescField(NameField, NameTable) & " из файла " & FileName & Chr(13) & Chr(10) & TypeDB, Me.Text)
                                        WriteError(sw, "Ошибка при разборе поля " & GetDescField(NameField, NameTable) & " из файла " & FileName, TypeDB)
                                        WriteTab(sw)
                                        WriteString(sw, "Загрузка/проверка информации из " & FileName & " прервана.")
                                        Exit Function
                                    End If

                                    'Вводим в массив
                                    If PRExistInfoGraf_Vozvr Then
                                        cn = cn + 1

                                        ReDim Preserve arLoad_Document(cn)

                                        arLoad_Document(cn).NameField = NameTable & "__" & NameField
                                        arLoad_Document(cn).NameColumn = NameField
                                        arLoad_Document(cn).NameTable = NameTable
                                        arLoad_Document(cn).Length = Length
                                        arLoad_Document(cn).Type = TypeDB
                                        arLoad_Document(cn).ISNull = ISNull
                                        arLoad_Document(cn).Value = Paramstr
                                        arLoad_Document(cn).Row = RowCurrentTable

                                        arLoad_Document(cn).PRExistInfoSchet = False
                                        arLoad_Document(cn).PRExistInfoInPart = False
                                        arLoad_Document(cn).PRExistInfoInPartBanks = False
                                        arLoad_Document(cn).PRExistInfoPS = False
                                        arLoad_Document(cn).PRExistInfoDogovor = False
                                        arLoad_Document(cn).PRExistInfoRazresh = False
                                        arLoad_Document(cn).PRExistInfoTransh = False
                                        arLoad_Document(cn).PRExistInfoZaim = False
                                        arLoad_Document(cn).PRExistInfoGraf_Plat = False
                                        arLoad_Document(cn).PRExistInfoGraf_Vozvr = False

                                        arLoad_Document(cn).LoadDoc = sTable
                                    End If
                                End If

                            Next

                        End If

                    Next
                End If
            End If
        Next

        ' Copies the document-wide flags onto every entry from index 0 to cn, so a consumer can
        ' read them from any single entry.
        For iPokaz = 0 To cn
            arLoad_Document(iPokaz).PRExistInfoSchet = PRExistInfoSchet
            arLoad_Document(iPokaz).PRExistInfoInPart = PRExistInfoInPart
            arLoad_Document(iPokaz).PRExistInfoInPartBanks = PRExistInfoInPartBanks
            arLoad_Document(iPokaz).PRExistInfoPS = PRExistInfoPS
            arLoad_Document(iPokaz).PRExistInfoDogovor = PRExistInfoDogovor
            arLoad_Document(iPokaz).PRExistInfoRazresh = PRExistInfoRazresh
            arLoad_Document(iPokaz).PRExistInfoTransh = PRExistInfoTransh
            arLoad_Document(iPokaz).PRExistInfoZaim = PRExistInfoZaim
            arLoad_Document(iPokaz).PRExistInfoGraf_Plat = PRExistInfoGraf_Plat
            arLoad_Document(iPokaz).PRExistInfoGraf_Vozvr = PRExistInfoGraf_Vozvr
        Next

        ' This point is reached only when no lookup failed in any of the three passes.
        bRes = True

        Return bRes

    End Function

End Class
