' Flattens one XML record node into field rows for a table-bound load, and reads or writes the
' SYSTEM__ marker elements kept inside the loaded XML. READ_PERIOD_GROUP walks a record's child
' elements and gets each column's type, length and null rule, either from a fixed list or from
' IMPORT_EXPORT_DATA.GetTypeCurItemFromDBTable. It appends one strLoad_Document row per child to
' the caller's array and then adds fixed extra rows for some tables. GetKVALK reads a
' DOGOVOR__KVALK value from a node, the kind of text READ_PERIOD_GROUP stores as ZAIM__VALK
' through its optional sKVALK. The remaining methods test, set or number the SYSTEM__PR_ADD_ITEM,
' SYSTEM__PR_REPEAT and SYSTEM__NPP_ITEM child elements, creating new elements through the form's
' XMLDoc.
Partial Public Class FrmXMLLoad
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False when a column's type lookup fails or when the existence check at the end
    ''' fails; otherwise True. Rows appended before a failure stay in arLoad_Document. iCount is
    ''' written into every row as Row, so all rows of one record share it. prExistInfo is only ever
    ''' set to True here, so a True passed in by the caller stays True.
    ''' </summary>
    Private Function READ_PERIOD_GROUP(ByVal XMLCurNode As System.Xml.XmlNode, ByVal iCount As Integer, ByRef arLoad_Document() As IMPORT_EXPORT_DATA.strLoad_Document,
                                       ByVal NPP As String, ByVal sReadDoc As String, ByRef prExistInfo As Boolean, Optional ByVal sKVALK As String = "") As Boolean
        ' Процедура по чтению XML-узла, куда входят записи по периоду

        Dim iCurrentRow As Integer
        Dim NameTable As String
        Dim LoadDoc As String
        Dim NameColumn As String
        Dim TypeCurItem As String
        Dim Length As Integer
        Dim ISNull As String

        Dim PRDateZakritPeriod As Boolean
        Dim PRDatePeriodOpen As Boolean

        ' Success is assumed up front; only the type-lookup failure and the final existence check
        ' clear it.
        READ_PERIOD_GROUP = True

        ' The section name doubles as the table name stored in every row that comes from a child
        ' element.
        NameTable = sReadDoc
        LoadDoc = "PS"
        TypeCurItem = ""
        NameColumn = ""
        Length = 0
        ISNull = ""
        PRDateZakritPeriod = False
        PRDatePeriodOpen = False


        Dim NameDoc As String

        NameDoc = ""

        ' The match ignores case, so "zaim" and "ZAIM" both get a display name. NameDoc is used
        ' only in error messages and by CheckExistNodeNotNullInDB.
        Select Case sReadDoc.ToUpper
            Case "IN_PART"
                NameDoc = "Нерезидент"
            Case "IN_PART_BANKS"
                NameDoc = "Банк нерезидента"
            Case "graf_plat".ToUpper
                NameDoc = "График платежей"
            Case "graf_vozvr".ToUpper
                NameDoc = "График возвратов"
            Case "razresh".ToUpper
                NameDoc = "Разрешение"
            Case "transh".ToUpper
                NameDoc = "Транш"
            Case "zaim".ToUpper
                NameDoc = "Займ"
            Case "ps_mod".ToUpper
                NameDoc = "Переоформления"
            Case "ps_perevod".ToUpper
                NameDoc = "Сведения об оформлении, переводе и закрытии ПС"
            Case "third_party".ToUpper
                NameDoc = "Сведения о третьем лице"
            ' An unknown section only shows a notice to programmers; NameDoc stays empty and
            ' parsing goes on.
            Case Else
                MsgBox("Отсутствет обработка таблицы " & sReadDoc & " в процедуре " & "READ_PERIOD_GROUP", MsgBoxStyle.Information, "Coобщение для программистов")
        End Select

        ' Each child element becomes exactly one row, in document order, whether its text is empty
        ' or not.
        For iCurrentRow = 0 To XMLCurNode.ChildNodes.Count - 1
            ' A child whose text is only whitespace does not count as data.
            If XMLCurNode.ChildNodes.Item(iCurrentRow).InnerText.Trim.Length > 0 Then
                prExistInfo = True
            End If

            ' The column is the part of the element name after the first "__"; for
            ' ZAIM_DOP_INFO__NAMEP it is NAMEP.
            NameColumn = XMLCurNode.ChildNodes.Item(iCurrentRow).Name.Substring(XMLCurNode.ChildNodes.Item(iCurrentRow).Name.IndexOf("__") + 2, XMLCurNode.ChildNodes.Item(iCurrentRow).Name.Length - (XMLCurNode.ChildNodes.Item(iCurrentRow).Name.IndexOf("__") + 2))

            ' These element names get fixed type, length and null settings instead of a database
            ' lookup. ISNull "1" marks a nullable column and "0" a required one.
            Select Case XMLCurNode.ChildNodes.Item(iCurrentRow).Name
                Case "ZAIM_DOP_INFO__NAMEP"
                    TypeCurItem = "varchar"
                    Length = 300
                    ISNull = "0"
                Case "ZAIM_DOP_INFO__KODS"
                    TypeCurItem = "char"
                    Length = 3
                    ISNull = "0"
                Case "PS_PEREVOD__REGNB"
                    TypeCurItem = "char"
                    Length = 9
                    ISNull = "0"
                Case "PS_PEREVOD__D_OFORM_PEREVOD"
                    TypeCurItem = "smalldatetime"
                    Length = 10
                    ISNull = "1"
                Case "PS_PEREVOD__D_CLOSE"
                    TypeCurItem = "smalldatetime"
                    Length = 10
                    ISNull = "1"
                Case "PS_PEREVOD__O_CLOSE"
                    TypeCurItem = "varchar"
                    Length = 50
                    ISNull = "1"
                ' Seeing N_PS_MOD here stops the PS_MOD block further down from adding a blank
                ' N_PS_MOD row.
                Case "PS_MOD__N_PS_MOD"
                    PRDatePeriodOpen = True
                    TypeCurItem = "int"
                    Length = 20
                    ISNull = "1"
                ' Seeing D_PS_MOD here likewise stops the blank D_PS_MOD row from being added
                ' later.
                Case "PS_MOD__D_PS_MOD"
                    PRDateZakritPeriod = True
                    TypeCurItem = "smalldatetime"
                    Length = 10
                    ISNull = "1"
                ' The lookup fills Length and ISNull by reference. A negative Length signals
                ' failure, and the returned text then serves as the error detail.
                Case Else
                    TypeCurItem = IMPORT_EXPORT_DATA.GetTypeCurItemFromDBTable(NameColumn, NameTable, Length, ISNull)
            End Select

            ' On a failed lookup the error is shown, written to the log writer sw together with an
            ' abort note, and the function stops, so no later children or extra rows are added.
            If Length < 0 Then
                Common.MsgError("Ошибка при разборе: " & NameDoc & " УК п/п № " & NPP & vbNewLine & TypeCurItem, Me.Text)
                IMPORT_EXPORT_DATA.WriteError(sw, "Ошибка при разборе: " & NameDoc & " УК п/п № " & NPP, TypeCurItem)
                IMPORT_EXPORT_DATA.WriteTab(sw)
                IMPORT_EXPORT_DATA.WriteString(sw, "Загрузка/проверка информации из XML-файла прервана.")
                READ_PERIOD_GROUP = False
                Exit Function
            End If

            Dim NewUbound As Integer ' Новый размер массива

            ' The caller must pass an already dimensioned array, because UBound fails on Nothing.
            ' Each row grows it by one: an array with upper bound 4 and a node with 3 children
            ' ends the loop at upper bound 7.
            NewUbound = UBound(arLoad_Document) + 1

            ' Preserve keeps the rows already collected by earlier calls for other sections or
            ' records.
            ReDim Preserve arLoad_Document(NewUbound)

            arLoad_Document(NewUbound).NameField = XMLCurNode.ChildNodes.Item(iCurrentRow).Name
            arLoad_Document(NewUbound).NameColumn = NameColumn
            arLoad_Document(NewUbound).NameTable = NameTable
            arLoad_Document(NewUbound).Length = Length
            arLoad_Document(NewUbound).Type = TypeCurItem
            arLoad_Document(NewUbound).ISNull = ISNull
            ' The raw InnerText is stored untrimmed, so conversion against Type is left to
            ' whatever consumes the array.
            arLoad_Document(NewUbound).Value = XMLCurNode.ChildNodes.Item(iCurrentRow).InnerText
            ' Row ties this field to its record, letting the consumer group fields from the same
            ' node.
            arLoad_Document(NewUbound).Row = iCount
            ' Every appended row starts with all PRExistInfo flags False and LoadDoc "PS", here
            ' and in each extra row below.
            arLoad_Document(NewUbound).PRExistInfoSchet = False
            arLoad_Document(NewUbound).PRExistInfoInPart = False
            arLoad_Document(NewUbound).PRExistInfoInPartBanks = False
            arLoad_Document(NewUbound).PRExistInfoPS = False
            arLoad_Document(NewUbound).PRExistInfoDogovor = False
            arLoad_Document(NewUbound).PRExistInfoGraf_Plat = False
            arLoad_Document(NewUbound).PRExistInfoGraf_Vozvr = False
            arLoad_Document(NewUbound).PRExistInfoTransh = False
            arLoad_Document(NewUbound).PRExistInfoRazresh = False
            arLoad_Document(NewUbound).PRExistInfoZaim = False
            arLoad_Document(NewUbound).PRExistInfoPS_MOD = False
            arLoad_Document(NewUbound).PRExistInfoPS_PEREVOD = False
            arLoad_Document(NewUbound).PRExistInfoTHIRD_PARTY = False
            arLoad_Document(NewUbound).LoadDoc = LoadDoc
        Next

        ' The case-sensitive comparisons from here on add extra rows only when sReadDoc is upper
        ' case. A ZAIM record gets two more rows, so the 3-child example above ends at upper bound
        ' 9.
        If sReadDoc = "ZAIM" Then
            Dim NewUbound As Integer ' Новый размер массива

            NewUbound = UBound(arLoad_Document) + 1

            ReDim Preserve arLoad_Document(NewUbound)

            ' VALK comes from the sKVALK argument and not from the XML children; with the default
            ' "" it is a nullable empty char(3).
            arLoad_Document(NewUbound).NameField = sReadDoc & "__VALK"
            arLoad_Document(NewUbound).NameColumn = "VALK"
            arLoad_Document(NewUbound).NameTable = sReadDoc
            arLoad_Document(NewUbound).Length = 3
            arLoad_Document(NewUbound).Type = "char"
            arLoad_Document(NewUbound).ISNull = "1"
            arLoad_Document(NewUbound).Value = sKVALK
            arLoad_Document(NewUbound).Row = iCount
            arLoad_Document(NewUbound).PRExistInfoSchet = False
            arLoad_Document(NewUbound).PRExistInfoInPart = False
            arLoad_Document(NewUbound).PRExistInfoInPartBanks = False
            arLoad_Document(NewUbound).PRExistInfoPS = False
            arLoad_Document(NewUbound).PRExistInfoDogovor = False
            arLoad_Document(NewUbound).PRExistInfoGraf_Plat = False
            arLoad_Document(NewUbound).PRExistInfoGraf_Vozvr = False
            arLoad_Document(NewUbound).PRExistInfoTransh = False
            arLoad_Document(NewUbound).PRExistInfoRazresh = False
            arLoad_Document(NewUbound).PRExistInfoZaim = False
            arLoad_Document(NewUbound).PRExistInfoPS_MOD = False
            arLoad_Document(NewUbound).PRExistInfoPS_PEREVOD = False
            arLoad_Document(NewUbound).PRExistInfoTHIRD_PARTY = False
            arLoad_Document(NewUbound).LoadDoc = LoadDoc

            NewUbound = UBound(arLoad_Document) + 1

            ReDim Preserve arLoad_Document(NewUbound)

            ' A required int PARTNER_ID for ZAIM_DOP_INFO is seeded with "0", under a table name
            ' that differs from sReadDoc.
            arLoad_Document(NewUbound).NameField = "ZAIM_DOP_INFO__PARTNER_ID"
            arLoad_Document(NewUbound).NameColumn = "PARTNER_ID"
            arLoad_Document(NewUbound).NameTable = "ZAIM_DOP_INFO"
            arLoad_Document(NewUbound).Length = 20
            arLoad_Document(NewUbound).Type = "int"
            arLoad_Document(NewUbound).ISNull = "0"
            arLoad_Document(NewUbound).Value = "0"
            arLoad_Document(NewUbound).Row = iCount
            arLoad_Document(NewUbound).PRExistInfoSchet = False
            arLoad_Document(NewUbound).PRExistInfoInPart = False
            arLoad_Document(NewUbound).PRExistInfoInPartBanks = False
            arLoad_Document(NewUbound).PRExistInfoPS = False
            arLoad_Document(NewUbound).PRExistInfoDogovor = False
            arLoad_Document(NewUbound).PRExistInfoGraf_Plat = False
            arLoad_Document(NewUbound).PRExistInfoGraf_Vozvr = False
            arLoad_Document(NewUbound).PRExistInfoTransh = False
            arLoad_Document(NewUbound).PRExistInfoRazresh = False
            arLoad_Document(NewUbound).PRExistInfoZaim = False
            arLoad_Document(NewUbound).PRExistInfoPS_MOD = False
            arLoad_Document(NewUbound).PRExistInfoPS_PEREVOD = False
            arLoad_Document(NewUbound).PRExistInfoTHIRD_PARTY = False
            arLoad_Document(NewUbound).LoadDoc = LoadDoc

        End If

        ' IN_PART records get a required PARTNER_ID seeded with "0"; its NameField has no table
        ' prefix.
        If sReadDoc = "IN_PART" Then
            Dim NewUbound As Integer ' Новый размер массива

            NewUbound = UBound(arLoad_Document) + 1

            ReDim Preserve arLoad_Document(NewUbound)

            arLoad_Document(NewUbound).NameField = "PARTNER_ID"
            arLoad_Document(NewUbound).NameColumn = "PARTNER_ID"
            arLoad_Document(NewUbound).NameTable = "IN_PART"
            arLoad_Document(NewUbound).Length = 20
            arLoad_Document(NewUbound).Type = "int"
            arLoad_Document(NewUbound).ISNull = "0"
            arLoad_Document(NewUbound).Value = "0"
            arLoad_Document(NewUbound).Row = iCount
            arLoad_Document(NewUbound).PRExistInfoSchet = False
            arLoad_Document(NewUbound).PRExistInfoInPart = False
            arLoad_Document(NewUbound).PRExistInfoInPartBanks = False
            arLoad_Document(NewUbound).PRExistInfoPS = False
            arLoad_Document(NewUbound).PRExistInfoDogovor = False
            arLoad_Document(NewUbound).PRExistInfoRazresh = False
            arLoad_Document(NewUbound).PRExistInfoTransh = False
            arLoad_Document(NewUbound).PRExistInfoZaim = False
            arLoad_Document(NewUbound).PRExistInfoGraf_Plat = False
            arLoad_Document(NewUbound).PRExistInfoGraf_Vozvr = False
            arLoad_Document(NewUbound).PRExistInfoPS_MOD = False
            arLoad_Document(NewUbound).PRExistInfoPS_PEREVOD = False
            arLoad_Document(NewUbound).PRExistInfoTHIRD_PARTY = False
            arLoad_Document(NewUbound).LoadDoc = LoadDoc

        End If

        ' PS_MOD records always get MOD_ID "0". With the two blocks after it, every PS_MOD record
        ' also ends up with both N_PS_MOD and D_PS_MOD columns, present or not in the XML.
        If sReadDoc = "PS_MOD" Then
            Dim NewUbound As Integer ' Новый размер массива

            NewUbound = UBound(arLoad_Document) + 1

            ReDim Preserve arLoad_Document(NewUbound)

            arLoad_Document(NewUbound).NameField = "MOD_ID"
            arLoad_Document(NewUbound).NameColumn = "MOD_ID"
            arLoad_Document(NewUbound).NameTable = sReadDoc
            arLoad_Document(NewUbound).Length = 20
            arLoad_Document(NewUbound).Type = "int"
            arLoad_Document(NewUbound).ISNull = "0"
            arLoad_Document(NewUbound).Value = "0"
            arLoad_Document(NewUbound).Row = iCount
            arLoad_Document(NewUbound).PRExistInfoSchet = False
            arLoad_Document(NewUbound).PRExistInfoInPart = False
            arLoad_Document(NewUbound).PRExistInfoInPartBanks = False
            arLoad_Document(NewUbound).PRExistInfoPS = False
            arLoad_Document(NewUbound).PRExistInfoDogovor = False
            arLoad_Document(NewUbound).PRExistInfoRazresh = False
            arLoad_Document(NewUbound).PRExistInfoTransh = False
            arLoad_Document(NewUbound).PRExistInfoZaim = False
            arLoad_Document(NewUbound).PRExistInfoGraf_Plat = False
            arLoad_Document(NewUbound).PRExistInfoGraf_Vozvr = False
            arLoad_Document(NewUbound).PRExistInfoPS_MOD = False
            arLoad_Document(NewUbound).PRExistInfoPS_PEREVOD = False
            arLoad_Document(NewUbound).PRExistInfoTHIRD_PARTY = False
            arLoad_Document(NewUbound).LoadDoc = LoadDoc

            ' If the XML had no N_PS_MOD child, a nullable blank int row is added so the column
            ' still appears.
            If Not PRDatePeriodOpen Then
                NewUbound = UBound(arLoad_Document) + 1

                ReDim Preserve arLoad_Document(NewUbound)

                arLoad_Document(NewUbound).NameField = sReadDoc & "__N_PS_MOD"
                arLoad_Document(NewUbound).NameColumn = "N_PS_MOD"
                arLoad_Document(NewUbound).NameTable = sReadDoc
                arLoad_Document(NewUbound).Length = 20
                arLoad_Document(NewUbound).Type = "int"
                arLoad_Document(NewUbound).ISNull = "1"
                arLoad_Document(NewUbound).Value = ""
                arLoad_Document(NewUbound).Row = iCount
                arLoad_Document(NewUbound).PRExistInfoSchet = False
                arLoad_Document(NewUbound).PRExistInfoInPart = False
                arLoad_Document(NewUbound).PRExistInfoInPartBanks = False
                arLoad_Document(NewUbound).PRExistInfoPS = False
                arLoad_Document(NewUbound).PRExistInfoDogovor = False
                arLoad_Document(NewUbound).PRExistInfoGraf_Plat = False
                arLoad_Document(NewUbound).PRExistInfoGraf_Vozvr = False
                arLoad_Document(NewUbound).PRExistInfoTransh = False
                arLoad_Document(NewUbound).PRExistInfoRazresh = False
                arLoad_Document(NewUbound).PRExistInfoZaim = False
                arLoad_Document(NewUbound).PRExistInfoPS_MOD = False
                arLoad_Document(NewUbound).PRExistInfoPS_PEREVOD = False
                arLoad_Document(NewUbound).PRExistInfoTHIRD_PARTY = False
                arLoad_Document(NewUbound).LoadDoc = LoadDoc
            End If

            ' If the XML had no D_PS_MOD child, a nullable blank smalldatetime row is added the
            ' same way.
            If Not PRDateZakritPeriod Then
                NewUbound = UBound(arLoad_Document) + 1

                ReDim Preserve arLoad_Document(NewUbound)

                arLoad_Document(NewUbound).NameField = sReadDoc & "__D_PS_MOD"
                arLoad_Document(NewUbound).NameColumn = "D_PS_MOD"
                arLoad_Document(NewUbound).NameTable = sReadDoc
                arLoad_Document(NewUbound).Length = 10
                arLoad_Document(NewUbound).Type = "smalldatetime"
                arLoad_Document(NewUbound).ISNull = "1"
                arLoad_Document(NewUbound).Value = ""
                arLoad_Document(NewUbound).Row = iCount
                arLoad_Document(NewUbound).PRExistInfoSchet = False
                arLoad_Document(NewUbound).PRExistInfoInPart = False
                arLoad_Document(NewUbound).PRExistInfoInPartBanks = False
                arLoad_Document(NewUbound).PRExistInfoPS = False
                arLoad_Document(NewUbound).PRExistInfoDogovor = False
                arLoad_Document(NewUbound).PRExistInfoGraf_Plat = False
                arLoad_Document(NewUbound).PRExistInfoGraf_Vozvr = False
                arLoad_Document(NewUbound).PRExistInfoTransh = False
                arLoad_Document(NewUbound).PRExistInfoRazresh = False
                arLoad_Document(NewUbound).PRExistInfoZaim = False
                arLoad_Document(NewUbound).PRExistInfoPS_MOD = False
                arLoad_Document(NewUbound).PRExistInfoPS_PEREVOD = False
                arLoad_Document(NewUbound).PRExistInfoTHIRD_PARTY = False
                arLoad_Document(NewUbound).LoadDoc = LoadDoc
            End If

        End If

        ' THIRD_PARTY records get a required THIRD_PARTY_ID seeded with "0".
        If sReadDoc = "THIRD_PARTY" Then
            Dim NewUbound As Integer ' Новый размер массива

            NewUbound = UBound(arLoad_Document) + 1

            ReDim Preserve arLoad_Document(NewUbound)

            arLoad_Document(NewUbound).NameField = "THIRD_PARTY_ID"
            arLoad_Document(NewUbound).NameColumn = "THIRD_PARTY_ID"
            arLoad_Document(NewUbound).NameTable = sReadDoc
            arLoad_Document(NewUbound).Length = 20
            arLoad_Document(NewUbound).Type = "int"
            arLoad_Document(NewUbound).ISNull = "0"
            arLoad_Document(NewUbound).Value = "0"
            arLoad_Document(NewUbound).Row = iCount
            arLoad_Document(NewUbound).PRExistInfoSchet = False
            arLoad_Document(NewUbound).PRExistInfoInPart = False
            arLoad_Document(NewUbound).PRExistInfoInPartBanks = False
            arLoad_Document(NewUbound).PRExistInfoPS = False
            arLoad_Document(NewUbound).PRExistInfoDogovor = False
            arLoad_Document(NewUbound).PRExistInfoRazresh = False
            arLoad_Document(NewUbound).PRExistInfoTransh = False
            arLoad_Document(NewUbound).PRExistInfoZaim = False
            arLoad_Document(NewUbound).PRExistInfoGraf_Plat = False
            arLoad_Document(NewUbound).PRExistInfoGraf_Vozvr = False
            arLoad_Document(NewUbound).PRExistInfoPS_MOD = False
            arLoad_Document(NewUbound).PRExistInfoPS_PEREVOD = False
            arLoad_Document(NewUbound).PRExistInfoTHIRD_PARTY = False
            arLoad_Document(NewUbound).LoadDoc = LoadDoc

        End If

        ' The database check runs only when some child had non-blank text, either in this node or
        ' from an earlier call that set prExistInfo.
        If prExistInfo Then
            ' A failure here returns False but keeps every row added above.
            If Not CheckExistNodeNotNullInDB(XMLCurNode, NPP, NameTable, NameDoc, True) Then
                READ_PERIOD_GROUP = False
            End If
        End If

    End Function

    ''' <summary>
    ''' Returns True only when the node has no SYSTEM__PR_ADD_ITEM child whose trimmed text is "0"
    ''' or "1", and no SYSTEM__PR_REPEAT child at all. A SYSTEM__PR_ADD_ITEM with text "2" or empty
    ''' text does not block.
    ''' </summary>
    Private Function CheckSYSTEM__PR_ADD_ITEM(ByVal XMLCurNode As System.Xml.XmlNode) As Boolean

        Dim Count As Integer
        Dim I As Integer
        Dim PRUp_Node As Boolean

        PRUp_Node = True
        ' The result is recomputed from scratch on each call; PRUp_Node is the flag that is
        ' cleared.
        CheckSYSTEM__PR_ADD_ITEM = False

        'Проверить отсутствие дочерних узлов SYSTEM__PR_ADD_ITEM и SYSTEM__PR_REPEAT в Вышестоящем узле (направление обхода снизу - вверх от текущего по уровням с целью недопущения конфликта дочерних тэгов SYSTEM__PR_ADD_ITEM и SYSTEM__PR_REPEAT в свойствах внутренних элементов Вышестоящего узла (например ZAIMS -> ZAIM -> SUMM)

        Count = XMLCurNode.ChildNodes.Count - 1

        For I = 0 To Count
            ' Only the values "0" and "1" count as an existing marker; every matching child is
            ' checked, not just the first.
            If XMLCurNode.ChildNodes.Item(I).Name = "SYSTEM__PR_ADD_ITEM" AndAlso (XMLCurNode.ChildNodes.Item(I).InnerText.Trim = "0" Or XMLCurNode.ChildNodes.Item(I).InnerText.Trim = "1") Then
                PRUp_Node = 0
            End If
        Next

        Count = XMLCurNode.ChildNodes.Count - 1

        For I = 0 To Count
            ' Any SYSTEM__PR_REPEAT child blocks, whatever its text.
            If XMLCurNode.ChildNodes.Item(I).Name = "SYSTEM__PR_REPEAT" Then
                PRUp_Node = 0
            End If
        Next

        ' Reaching here with the flag still set means neither marker was found.
        If PRUp_Node Then

            CheckSYSTEM__PR_ADD_ITEM = True

        End If

    End Function

    ''' <summary>
    ''' Ensures the node carries SYSTEM__PR_ADD_ITEM with the text of Result. The first existing
    ''' child of that name is overwritten; if none exists, a new element is appended as the last
    ''' child. It always returns True.
    ''' </summary>
    Private Function WriteSYSTEM__PR_ADD_ITEM(ByRef XMLCurNode As System.Xml.XmlNode, ByVal Result As Integer) As Boolean
        Dim I As Integer
        Dim Count As Integer
        Dim PRUpdateSYSTEM__PR_ADD_ITEM As Boolean
        Dim SYSTEM__PR_ADD_ITEM As Xml.XmlElement
        PRUpdateSYSTEM__PR_ADD_ITEM = False
        ' The element is created up front even when an existing one is reused. It comes from
        ' XMLDoc, so XMLCurNode must belong to that same document, or AppendChild throws.
        SYSTEM__PR_ADD_ITEM = XMLDoc.CreateElement("SYSTEM__PR_ADD_ITEM")

        WriteSYSTEM__PR_ADD_ITEM = False

        Count = XMLCurNode.ChildNodes.Count - 1

        For I = 0 To Count
            If XMLCurNode.ChildNodes.Item(I).Name = "SYSTEM__PR_ADD_ITEM" Then
                PRUpdateSYSTEM__PR_ADD_ITEM = True
                Exit For
            End If
        Next

        ' Only the first match is updated; any later duplicates keep their old text.
        If PRUpdateSYSTEM__PR_ADD_ITEM Then
            XMLCurNode.ChildNodes.Item(I).InnerText = Result.ToString
        Else
            SYSTEM__PR_ADD_ITEM.InnerText = Result.ToString
            XMLCurNode.AppendChild(SYSTEM__PR_ADD_ITEM)
        End If

        ' No path returns False; the result does not depend on what was found.
        WriteSYSTEM__PR_ADD_ITEM = True
    End Function

    ''' <summary>
    ''' Numbers the nodes of the list 1, 2, 3 and so on in list order, storing each number in the
    ''' node's SYSTEM__NPP_ITEM child. It creates the child when missing and overwrites the first
    ''' one when present. It always returns True.
    ''' </summary>
    Private Function WriteSYSTEM__NPP_ITEM(ByVal XMLCurNodeList As System.Xml.XmlNodeList) As Boolean

        Dim I As Integer
        Dim Count As Integer
        Dim CntItem As Integer
        Dim PRUpdateSYSTEM__NPP_ITEM As Boolean

        CntItem = 0
        PRUpdateSYSTEM__NPP_ITEM = False

        WriteSYSTEM__NPP_ITEM = False


        ' CntItem counts every node in the list, so a list of three nodes gets 1, 2 and 3 whether
        ' or not they already had the marker.
        For Each XMLCurNode In XMLCurNodeList
            CntItem = CntItem + 1
            ' The found flag is reset for each node so that one node's result does not carry over
            ' to the next.
            PRUpdateSYSTEM__NPP_ITEM = False
            Count = XMLCurNode.ChildNodes.Count - 1
            For I = 0 To Count
                If XMLCurNode.ChildNodes.Item(I).Name = "SYSTEM__NPP_ITEM" Then
                    PRUpdateSYSTEM__NPP_ITEM = True
                    Exit For
                End If
            Next

            If PRUpdateSYSTEM__NPP_ITEM Then
                XMLCurNode.ChildNodes.Item(I).InnerText = CntItem.ToString
            Else
                ' A new marker element is appended as the last child of the node.
                SetSYSTEM__NPP_ITEM(XMLCurNode, CntItem)
            End If
        Next

        ' Success is reported whatever the list held, including an empty list.
        WriteSYSTEM__NPP_ITEM = True
    End Function

    ''' <summary>
    ''' Returns the InnerText of the child whose table part is DOGOVOR and column part is KVALK,
    ''' both compared ignoring case. If several match, the last one wins; with no match it returns
    ''' "".
    ''' </summary>
    Private Function GetKVALK(ByVal XMLCurNode As System.Xml.XmlNode) As String
        Dim I As Integer
        Dim Count As Integer
        Dim NameTable As String
        Dim NameColumn As String

        ' The empty string is what callers get when no DOGOVOR__KVALK child exists.
        GetKVALK = ""

        Count = XMLCurNode.ChildNodes.Count - 1

        For I = 0 To Count
            ' A name with no "__", or one that starts with "__", is used whole as both table and
            ' column, so it can match only if it equals both DOGOVOR and KVALK.
            If XMLCurNode.ChildNodes.Item(I).Name.IndexOf("__") <= 0 Then
                NameTable = XMLCurNode.ChildNodes.Item(I).Name
                NameColumn = XMLCurNode.ChildNodes.Item(I).Name
            Else
                ' "DOGOVOR__KVALK" splits into table "DOGOVOR" and column "KVALK" at the first
                ' "__".
                NameTable = XMLCurNode.ChildNodes.Item(I).Name.Substring(0, XMLCurNode.ChildNodes.Item(I).Name.IndexOf("__"))
                NameColumn = XMLCurNode.ChildNodes.Item(I).Name.Substring(XMLCurNode.ChildNodes.Item(I).Name.IndexOf("__") + 2, XMLCurNode.ChildNodes.Item(I).Name.Length - (XMLCurNode.ChildNodes.Item(I).Name.IndexOf("__") + 2))
            End If
            ' There is no Exit For, so the scan continues and a later match replaces an earlier
            ' value.
            If NameTable.ToUpper = "DOGOVOR" And NameColumn.ToUpper = "KVALK" Then
                GetKVALK = XMLCurNode.ChildNodes.Item(I).InnerText
            End If

        Next

    End Function

    ''' <summary>
    ''' Always appends a new SYSTEM__NPP_ITEM child without checking for an existing one.
    ''' WriteSYSTEM__NPP_ITEM calls it only after finding none.
    ''' </summary>
    Private Sub SetSYSTEM__NPP_ITEM(ByRef XMLCurNode As System.Xml.XmlNode, ByVal iNPP As Integer)
        Dim SYSTEM__NPP_ITEM As Xml.XmlElement
        ' The element is created from XMLDoc, so the target node must belong to that document for
        ' AppendChild to accept it.
        SYSTEM__NPP_ITEM = XMLDoc.CreateElement("SYSTEM__NPP_ITEM")
        SYSTEM__NPP_ITEM.InnerText = iNPP.ToString
        XMLCurNode.AppendChild(SYSTEM__NPP_ITEM)
    End Sub

End Class
