' Loads the records of one table at a time from the XML document in XMLDoc into the database, or
' only checks them, and writes a protocol of each step. Each Load_ wrapper passes a table name and
' a label for the protocol to Load_Records. The payment wrapper first reads three load settings
' into form fields and may delete earlier payments with the same date and reference number before
' any record is read. Load_Records turns each RECORDS/<table> node into an array of field
' descriptions in arLoad_Document and hands it to
' IMPORT_EXPORT_DATA.FormatnoLogicControlBeforeADD. It then counts the outcome and, on a real
' load, writes the result back into the node. Its counters feed the per-table totals and the
' running totals iTotalCountAll, iTotalCountOK and iTotalCountBAD, which every wrapper adds to.
Imports System.Xml

Partial Public Class FrmXMLLoad
    Inherits System.Windows.Forms.Form

    '***********************************************************************
    '*** Загрузка/проверка Клиентов Банка
    Private Sub Load_RESIDENTS(ByVal OnlyCheck As Boolean)
        ' The second argument only labels the protocol lines and error messages. The first is used
        ' both as the XML element name and as the table name.
        Load_Records("RESIDENTS", "Клиент Банка", OnlyCheck)
    End Sub

    '***********************************************************************
    '*** Загрузка/проверка Платежей
    Private Sub Load_OPLATA(ByVal OnlyCheck As Boolean)
        ' This variable is reused for all three settings. Each failed lookup resets it to "0", so
        ' a value read for one setting never carries over to the next.
        Dim strTUNER_DATA As String = ""

        ' The payment nodes are selected before the pre-deletion step below runs. Load_Records
        ' selects the same list again.
        XMLCurNodeList = XMLDoc.SelectNodes("RECORDS/OPLATA")

        ' Настройки загрузки: уникальность платежа по дате и номеру референса
        If VK.TUNER_DATA_GetValue("LOAD_OPLATA_OTHER_D_REFER_AND_N_REFER_UNIQ", strTUNER_DATA) <> 0 Then strTUNER_DATA = "0"
        ' A setting counts as on only when its stored text is exactly "1". Any other value, or a
        ' failed lookup, turns it off.
        blnD_REFER_AND_N_REFER_UNIQ = (strTUNER_DATA = "1")
        If VK.TUNER_DATA_GetValue("LOAD_OPLATA_OTHER_DELETE_D_REFER_AND_N_REFER_UNIQ", strTUNER_DATA) <> 0 Then strTUNER_DATA = "0"
        blnDELETE_D_REFER_AND_N_REFER_UNIQ = (strTUNER_DATA = "1")
        If VK.TUNER_DATA_GetValue("LOAD_OPLATA_AUTO_FILL_KODS_IN_PART", strTUNER_DATA) <> 0 Then strTUNER_DATA = "0"
        blnAutoFillKods = (strTUNER_DATA = "1")

        ' Предварительное удаление платежей, уже загруженных с теми же датой и номером референса
        If blnDELETE_D_REFER_AND_N_REFER_UNIQ Then
            ' When the pre-deletion returns False during a real load, no payment is loaded at all.
            ' In check mode the records are still checked after such a failure.
            If Not DEF_OPLATA_D_REFER_AND_N_REFER_UNIQ(OnlyCheck) And Not OnlyCheck Then Exit Sub
        End If

        Load_Records("OPLATA", "Платёж", OnlyCheck)
    End Sub

    '***********************************************************************
    '*** Загрузка/проверка Справок о подтверждающих документах
    Private Sub Load_SPR_CONFIRM(ByVal OnlyCheck As Boolean)
        Load_Records("SPR_CONFIRM", "Справка о подтверждающих документах", OnlyCheck)
    End Sub

    '***********************************************************************
    '*** Загрузка/проверка УК (ПС)
    Private Sub Load_PS(ByVal OnlyCheck As Boolean)
        Load_Records("PS", "УК", OnlyCheck)
    End Sub

    ''' <summary>
    ''' Читает записи sNameTable из XML-файла (RECORDS/sNameTable), по каждой собирает массив полей
    ''' (тэг ТАБЛИЦА__КОЛОНКА, вложенные блоки через READ_PERIOD_GROUP), проверяет и загружает его
    ''' через IMPORT_EXPORT_DATA.FormatnoLogicControlBeforeADD, пишет протокол и результат загрузки
    ''' записи (SYSTEM__PR_ADD_ITEM) в XML-файл. Уже загруженные записи пропускаются.
    ''' </summary>
    Private Sub Load_Records(ByVal sNameTable As String, ByVal sTypeDoc As String, ByVal OnlyCheck As Boolean)

        ' intALL counts the records that were read, including one whose reading failed. intOK and
        ' intBAD split those records, and intINSERT and intUPDATE break down the successful ones.
        ' Records loaded earlier go only to CountAlreadyLoad.
        Dim iCount As Integer = 0
        Dim intINSERT As Integer = 0
        Dim intUPDATE As Integer = 0
        Dim intALL As Integer = 0
        Dim intOK As Integer = 0
        Dim intBAD As Integer = 0
        Dim CountAlreadyLoad As Integer = 0
        Dim Result As Integer
        Dim RecordNode As XmlNode
        Dim ChildNode As XmlNode

        XMLCurNodeList = XMLDoc.SelectNodes("RECORDS/" & sNameTable)
        WriteSYSTEM__NPP_ITEM(XMLCurNodeList)

        ProgressBar1.Minimum = 0
        ' The bar counts every record, including those skipped below. It therefore reaches Maximum
        ' unless a read error ends the loop early.
        ProgressBar1.Maximum = XMLCurNodeList.Count
        ProgressBar1.Value = 0

        Call WriteLine(sw)
        Call WriteRow(sw, IIf(OnlyCheck, "Проверка: ", "Загрузка: ") & sTypeDoc & " (" & XMLCurNodeList.Count.ToString & ")")
        Call WriteEnter(sw)

        For Each RecordNode In XMLCurNodeList
            iCount += 1
            ProgressBar1.Value = iCount
            ' Window messages are pumped after each record so the progress bar repaints during a
            ' long load.
            System.Windows.Forms.Application.DoEvents()

            ' Запись, загруженная раньше (SYSTEM__PR_ADD_ITEM = 0/1 или SYSTEM__PR_REPEAT), не обрабатывается
            If Not CheckSYSTEM__PR_ADD_ITEM(RecordNode) Then
                ' Such records stay out of intALL, so the OK and BAD totals cover only the records
                ' handled in this run.
                CountAlreadyLoad += 1
                Continue For
            End If

            ' All flags are reset for each record. They say which related objects the record
            ' brings data for.
            Dim prReadOK As Boolean = True
            Dim prExistInfo As Boolean = False
            Dim prSchet As Boolean = False, prZarubezhSchet As Boolean = False, prInPart As Boolean = False
            Dim prInPartBanks As Boolean = False, prPS As Boolean = False, prDogovor As Boolean = False
            Dim prRazresh As Boolean = False, prTransh As Boolean = False, prZaim As Boolean = False
            Dim prGraf_Plat As Boolean = False, prGraf_Vozvr As Boolean = False, prPS_MOD As Boolean = False
            Dim prPS_PEREVOD As Boolean = False, prTHIRD_PARTY As Boolean = False

            ' This leaves an empty array with UBound -1 and Length 0, so the first field appended
            ' lands at index 0.
            ReDim arLoad_Document(-1)

            For Each ChildNode In RecordNode.ChildNodes
                ' Text, comment and whitespace nodes between the tags are ignored.
                If ChildNode.NodeType <> XmlNodeType.Element Then Continue For

                ' An element whose first child is itself an element is read as a block. A plain
                ' tag has a text node, or nothing, as its first child, so an empty tag such as
                ' <PS__N_PS/> falls through to the field path below.
                If ChildNode.ChildNodes.Count > 0 AndAlso ChildNode.FirstChild.NodeType = XmlNodeType.Element Then
                    ' Вложенный блок (IN_PART, GRAF_PLAT, TRANSH, ZAIM, PS_MOD ...)
                    prExistInfo = False
                    ' prExistInfo is cleared before each block and read back after the call to
                    ' learn whether that block held data. If any block fails to read, reading of
                    ' the record stops.
                    If Not READ_PERIOD_GROUP(ChildNode, iCount, arLoad_Document, iCount.ToString, ChildNode.Name, prExistInfo, GetKVALK(RecordNode)) Then
                        prReadOK = False
                        Exit For
                    End If
                    ' The flags are ORed, so when there are several blocks of one name the flag
                    ' stays True once any of them held data.
                    Select Case ChildNode.Name
                        Case "IN_PART" : prInPart = prInPart Or prExistInfo
                        Case "IN_PART_BANKS" : prInPartBanks = prInPartBanks Or prExistInfo
                        Case "RAZRESH" : prRazresh = prRazresh Or prExistInfo
                        Case "TRANSH" : prTransh = prTransh Or prExistInfo
                        Case "ZAIM" : prZaim = prZaim Or prExistInfo
                        Case "GRAF_PLAT" : prGraf_Plat = prGraf_Plat Or prExistInfo
                        Case "GRAF_VOZVR" : prGraf_Vozvr = prGraf_Vozvr Or prExistInfo
                        Case "PS_MOD" : prPS_MOD = prPS_MOD Or prExistInfo
                        Case "PS_PEREVOD" : prPS_PEREVOD = prPS_PEREVOD Or prExistInfo
                        Case "THIRD_PARTY" : prTHIRD_PARTY = prTHIRD_PARTY Or prExistInfo
                    End Select
                    Continue For
                End If

                ' Тэг ТАБЛИЦА__КОЛОНКА; служебные тэги SYSTEM__ и тэги без таблицы не загружаются
                If ChildNode.Name.IndexOf("__") <= 0 OrElse ChildNode.Name.StartsWith("SYSTEM__") Then Continue For

                ' The name is split at its first "__": PS__N_PS gives table PS and column N_PS.
                ' The check above skips names where IndexOf is 0 (the name starts with "__") or -1
                ' (the name has no "__").
                Dim NameTable As String = ChildNode.Name.Substring(0, ChildNode.Name.IndexOf("__"))
                Dim NameColumn As String = ChildNode.Name.Substring(ChildNode.Name.IndexOf("__") + 2)
                Dim Length As Integer = 0
                Dim ISNull As String = ""
                ' Length and ISNull are filled from the description of the table column. A
                ' negative Length marks a column that could not be described, and the returned
                ' text is then the error message shown below.
                Dim TypeCurItem As String = IMPORT_EXPORT_DATA.GetTypeCurItemFromDBTable(NameColumn, NameTable, Length, ISNull)

                If Length < 0 Then
                    Common.MsgError("Ошибка при разборе: " & sTypeDoc & " п/п № " & iCount.ToString & vbNewLine & TypeCurItem, Me.Text)
                    IMPORT_EXPORT_DATA.WriteError(sw, "Ошибка при разборе: " & sTypeDoc & " п/п № " & iCount.ToString, TypeCurItem)
                    IMPORT_EXPORT_DATA.WriteTab(sw)
                    IMPORT_EXPORT_DATA.WriteString(sw, "Загрузка/проверка информации из XML-файла прервана.")
                    prReadOK = False
                    ' Reading of this record stops here, and the check after the loop then ends
                    ' the whole load.
                    Exit For
                End If

                Dim Value As String = ChildNode.InnerText
                ' В XML-файле вид документа и вид деятельности Клиента заданы кодами
                If NameTable = "RESIDENTS" And NameColumn = "ID_TYPE" Then Value = GetID_TYPE_By_KOD_CERTIF(Value)
                If NameTable = "RESIDENTS" And NameColumn = "VID_ID" Then Value = GetVID_ID_By_KOD(Value)

                ' Only a non-blank value marks a related object as present. An empty tag still
                ' goes into the array.
                If Value.Trim.Length > 0 Then
                    Select Case NameTable
                        Case "SCHET" : prSchet = True
                        Case "ZARUBEZH_SCHET" : prZarubezhSchet = True
                        Case "IN_PART" : prInPart = True
                        Case "IN_PART_BANKS" : prInPartBanks = True
                        ' PS columns mark a link to a УК only when the table being loaded is not
                        ' PS itself.
                        Case "PS" : prPS = prPS Or sNameTable <> "PS"
                        Case "DOGOVOR" : prDogovor = True
                        Case "THIRD_PARTY" : prTHIRD_PARTY = True
                    End Select
                End If

                ' The array grows by one element per field. Row ties each field to the record's
                ' number in this run.
                Dim NewUbound As Integer = UBound(arLoad_Document) + 1
                ReDim Preserve arLoad_Document(NewUbound)
                arLoad_Document(NewUbound).NameField = ChildNode.Name
                arLoad_Document(NewUbound).NameColumn = NameColumn
                arLoad_Document(NewUbound).NameTable = NameTable
                arLoad_Document(NewUbound).Length = Length
                arLoad_Document(NewUbound).Type = TypeCurItem
                arLoad_Document(NewUbound).ISNull = ISNull
                arLoad_Document(NewUbound).Value = Value
                arLoad_Document(NewUbound).Row = iCount
                arLoad_Document(NewUbound).LoadDoc = sNameTable
            Next

            ' A read failure counts the record once as read and once as bad, then ends the whole
            ' loop, leaving the remaining records unread. The totals below are still written.
            If Not prReadOK Then
                intALL += 1
                intBAD += 1
                Exit For
            End If

            ' A record with no loadable tags is neither counted nor written back.
            If arLoad_Document.Length = 0 Then Continue For

            ' Признаки наличия в документе сведений о связанных объектах читаются из первого элемента
            arLoad_Document(0).LoadDoc = sNameTable
            arLoad_Document(0).PRExistInfoSchet = prSchet
            arLoad_Document(0).PRExistInfoZARUBEZH_Schet = prZarubezhSchet
            arLoad_Document(0).PRExistInfoInPart = prInPart
            arLoad_Document(0).PRExistInfoInPartBanks = prInPartBanks
            arLoad_Document(0).PRExistInfoPS = prPS
            arLoad_Document(0).PRExistInfoDogovor = prDogovor
            arLoad_Document(0).PRExistInfoRazresh = prRazresh
            arLoad_Document(0).PRExistInfoTransh = prTransh
            arLoad_Document(0).PRExistInfoZaim = prZaim
            arLoad_Document(0).PRExistInfoGraf_Plat = prGraf_Plat
            arLoad_Document(0).PRExistInfoGraf_Vozvr = prGraf_Vozvr
            arLoad_Document(0).PRExistInfoPS_MOD = prPS_MOD
            arLoad_Document(0).PRExistInfoPS_PEREVOD = prPS_PEREVOD
            arLoad_Document(0).PRExistInfoTHIRD_PARTY = prTHIRD_PARTY

            intALL += 1

            ' A record that fails CheckExistNodeNotNullInDB gets result 2 without reaching the
            ' format and logic control.
            If Not CheckExistNodeNotNullInDB(RecordNode, iCount, sNameTable, sTypeDoc) Then
                Result = 2
            Else
                Result = IMPORT_EXPORT_DATA.FormatnoLogicControlBeforeADD(arLoad_Document, iCount.ToString, sw, OnlyCheck, sNameTable, "XML")
            End If

            ' 0 - добавлен (или проверен без ошибок), 1 - изменён, 3 - оставлен без изменений, 2 - ошибка
            Select Case Result
                Case 0
                    intOK += 1
                    ' In check mode, result 0 means the record passed, so it is not counted as
                    ' inserted.
                    If Not OnlyCheck Then intINSERT += 1
                Case 1
                    intOK += 1
                    ' intUPDATE also grows in check mode, but only the load totals print it.
                    intUPDATE += 1
                Case 3
                    intOK += 1
                Case Else
                    intBAD += 1
            End Select

            If Not OnlyCheck Then
                ' The result, whatever it is, goes back into the record node only on a real load.
                ' A check therefore does not mark records as loaded for a later run.
                WriteSYSTEM__PR_ADD_ITEM(RecordNode, Result)
            End If
        Next

        If OnlyCheck Then
            WriteTotalForCheckDoc(intALL, intOK, intBAD, sNameTable)
        Else
            WriteTotalForLoadDoc(intINSERT, intUPDATE, intALL, intOK, intBAD, CountAlreadyLoad, sNameTable)
        End If

        ' These totals cover all tables loaded in this run; they are only ever added to here.
        iTotalCountAll += intALL
        iTotalCountOK += intOK
        iTotalCountBAD += intBAD
        ProgressBar1.Value = 0

    End Sub

End Class
