' Helper routines in the VK module back the partner-information and check-list screens: they read
' reference and partner data through stored procedures, fill combo boxes and checked list boxes,
' and manage ARJ archive files and the protocol text file. Each database routine fills a fresh
' DataSet from gConString with the gCommandTimeout limit and closes gConString in a Finally block,
' so the close runs on every return path, including early exits for empty results. The Read*
' functions that return data use ByRef arguments and signal outcome through negative codes (0
' success, -4 or -8 nothing found, -16 or -32 exception text in strError). The list-filling
' functions instead use positive codes 8 and 16 and show their own message boxes.
Imports BCCAS
Imports BCCAS.Data
Imports System.Data.SqlClient
Imports System.IO
Imports ClosedXML.Excel

Partial Module VK

    ''' <summary>
    ''' Adds the error-register file to an existing archive and returns 0 on success, -4 when
    ''' ARJ32.EXE is absent from the application folder, or -16 when AddFileToArjArchive reports
    ''' failure; each failure shows a message before returning.
    ''' </summary>
    Public Function AddFileReMark(ByVal strNameFileReMark As String, ByVal strNameFileArc As String) As Integer
        ' ***
        ' *** Функция добавления к архивному файлу файла реестра ошибок(ремарки).
        ' *** Вызывает программу Arj.Exe
        ' ***
        Dim WorkDir As String ' Переменная для хранения пути к ARJ32.EXE
        ' Задаем адрес запуска ARJ32.EXE

        If (Mid(Trim(gAppBCCASPath), Len(Trim(gAppBCCASPath)), 1) = "\") Then
            WorkDir = gAppBCCASPath & "ARJ32.EXE"
        Else
            WorkDir = gAppBCCASPath & "\ARJ32.EXE"
        End If

        ' Stops before calling the archiver, so a missing executable is reported with both file
        ' names instead of as a generic add failure.
        If Not File.Exists(WorkDir) Then
            Message.Warning("В рабочем каталоге приложения не найден файл ARJ32.EXE" & vbCrLf & WorkDir & ".", "Файл ремарки " & vbCrLf & strNameFileReMark & vbCrLf & "не добавлен в архив " & vbCrLf & strNameFileArc & ".", "Сообщение об ошибке")
            AddFileReMark = -4
            Exit Function
        End If

        ' The boolean from AddFileToArjArchive is the only success signal; its message here
        ' carries no detail of the cause.
        If AddFileToArjArchive(strNameFileArc, strNameFileReMark, 0) Then
            AddFileReMark = 0
        Else
            Message.Error("Ошибка при добавлении файла ремарки в архивный файл.", "Сообщение об ошибке")
            AddFileReMark = -16
        End If

    End Function

    ''' <summary>
    ''' Probes volume files by extension in sequence: .ARJ, then .A01 to .A09, .A10 to .A99, then
    ''' plain numbers from .100 up. The first missing name ends the scan. If base.ARJ, base.A01 and
    ''' base.A02 exist but base.A03 does not, the count is 3, the last name is base.A02 and three
    ''' names are appended to volumes. The caller must pass a created list; it is added to, never
    ''' cleared.
    ''' </summary>
    Public Function DefCountVolumes(ByVal strNameFileArc As String, ByRef lngCountVolumes As Long, ByRef strLastNameFileArc As String, ByRef volumes As List(Of String)) As Integer
        'Процедура определяет число томов(volume) && имя последнего файла
        Dim lngNumVolume As Long
        Dim strTail As String = ""

        DefCountVolumes = 0
        ' With no .ARJ file the count stays 0 and strLastNameFileArc keeps whatever the caller
        ' passed in.
        lngCountVolumes = 0

        For lngNumVolume = 0 To 99999
            If lngNumVolume = 0 Then strTail = "ARJ"
            If lngNumVolume >= 1 And lngNumVolume < 10 Then strTail = "A0" & lngNumVolume
            If lngNumVolume >= 10 And lngNumVolume <= 99 Then strTail = "A" & lngNumVolume
            ' From 100 on, the number itself is the extension with no letter prefix.
            If lngNumVolume >= 100 Then strTail = "" & lngNumVolume
            If File.Exists(strNameFileArc & "." & strTail) Then
                lngCountVolumes = lngCountVolumes + 1
                strLastNameFileArc = strNameFileArc & "." & strTail
                volumes.Add(strLastNameFileArc)
            Else
                Exit For
            End If
        Next lngNumVolume

        ' The result is 0 in every case; callers learn what was found only from lngCountVolumes
        ' and volumes.
        DefCountVolumes = 0

    End Function

    ''' <summary>
    ''' Writes one "Caption Text" line to a file number the caller has already opened with the VB
    ''' file functions; the file name is used only in the error text. It returns 0, or -16 after a
    ''' beep and a message box when the write throws.
    ''' </summary>
    Public Function MakeLineProtokol(ByVal strNameFileProtokol As String, ByVal intNFileProtokol As Integer, ByVal Caption As String, ByVal Text As String) As Integer

        MakeLineProtokol = 0
        '
        'Запись строки в Форме Протокола
        '
        Try
            ' Print does not add a line break of its own here, so vbCrLf ends each protocol line.
            Print(intNFileProtokol, Caption & " " & Text & vbCrLf)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка записи в файл протокола " & strNameFileProtokol & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            MakeLineProtokol = -16
            Exit Function
        End Try

        MakeLineProtokol = 0

    End Function

    ''' <summary>
    ''' Looks up a currency name by code through VALW_SELECT_NAME and returns it trimmed in KRNAIM.
    ''' It returns -8 with an empty name when no row comes back, or -32 with the full exception text
    ''' in strError.
    ''' </summary>
    Public Function ReadValutaName(ByVal KODE As String, ByRef KRNAIM As String, ByRef strError As String) As Integer
        Dim sqlDA As SqlDataAdapter
        Dim dsData As New DataSet
        strError = ""

        ReadValutaName = 0
        Try
            sqlDA = New SqlDataAdapter("EXECUTE  VALW_SELECT_NAME @KOD= @KOD", gConString)
            ' A Nothing code is sent as an empty string so the parameter always has a value.
            sqlDA.SelectCommand.Parameters.AddWithValue("@KOD", If(KODE, ""))
            sqlDA.SelectCommand.CommandTimeout = gCommandTimeout
            sqlDA.Fill(dsData)
            If dsData.Tables(0).Rows.Count <= 0 Then
                KRNAIM = ""
                ReadValutaName = -8
                Exit Function
            End If

            If Convert.IsDBNull(dsData.Tables(0).Rows(0).Item("NAMEV")) Then
                KRNAIM = ""
            Else
                KRNAIM = dsData.Tables(0).Rows(0).Item("NAMEV").ToString.Trim
            End If

            ReadValutaName = 0

        Catch err As Exception
            ReadValutaName = -32
            strError = err.ToString
            Exit Function
        Finally
            gConString.Close()
        End Try

    End Function

    ''' <summary>
    ''' Loads resident details for one PS record and returns them through ByRef strings: name and
    ''' address parts XML-escaped by ReplaceXml, registration number as is, registration date
    ''' reformatted, and INN/KPP combined. It returns -4 when no row is found, leaving every output
    ''' except strError unchanged, and -16 with the exception message otherwise.
    ''' </summary>
    Public Function ReadResidentInfoFromPS(ByVal intRESIDENT_ID As Integer, ByVal intPS_ID As Integer, ByRef strResident As String, ByRef strSubject As String, ByRef strRajon As String, ByRef strGorod As String, ByRef strNPunkt As String, ByRef strUlica As String, ByRef strDom As String, ByRef strKorpus As String, ByRef strOfis As String, ByRef strRegNum As String, ByRef strRegDate As String, ByRef strInn As String, ByRef strError As String) As Integer

        Dim sqlDA As SqlDataAdapter
        Dim dsData As New DataSet
        strError = ""

        ReadResidentInfoFromPS = 0
        Try
            ' The three IDs are integers formatted straight into the command text; gBANK_ID comes
            ' from shared state.
            sqlDA = New SqlDataAdapter("EXECUTE PS_SELECT_BY_ID @BANK_ID = " & gBANK_ID.ToString & ", @RESIDENT_ID = " & intRESIDENT_ID.ToString & ", @PS_ID = " & intPS_ID.ToString, gConString)
            sqlDA.SelectCommand.CommandTimeout = gCommandTimeout
            sqlDA.Fill(dsData)
            If dsData.Tables(0).Rows.Count <= 0 Then
                ReadResidentInfoFromPS = -4
                Exit Function
            End If

            If Convert.IsDBNull(dsData.Tables(0).Rows(0).Item("NAMER")) Then
                strResident = ""
            Else
                strResident = ReplaceXml(dsData.Tables(0).Rows(0).Item("NAMER").ToString.Trim)
            End If

            If Convert.IsDBNull(dsData.Tables(0).Rows(0).Item("SUB")) Then
                strSubject = ""
            Else
                strSubject = ReplaceXml(dsData.Tables(0).Rows(0).Item("SUB").ToString.Trim)
            End If

            If Convert.IsDBNull(dsData.Tables(0).Rows(0).Item("REGION")) Then
                strRajon = ""
            Else
                strRajon = ReplaceXml(dsData.Tables(0).Rows(0).Item("REGION").ToString.Trim)
            End If

            If Convert.IsDBNull(dsData.Tables(0).Rows(0).Item("CITY")) Then
                strGorod = ""
            Else
                strGorod = ReplaceXml(dsData.Tables(0).Rows(0).Item("CITY").ToString.Trim)
            End If

            If Convert.IsDBNull(dsData.Tables(0).Rows(0).Item("PUNKT")) Then
                strNPunkt = ""
            Else
                strNPunkt = ReplaceXml(dsData.Tables(0).Rows(0).Item("PUNKT").ToString.Trim)
            End If

            If Convert.IsDBNull(dsData.Tables(0).Rows(0).Item("STREET")) Then
                strUlica = ""
            Else
                strUlica = ReplaceXml(dsData.Tables(0).Rows(0).Item("STREET").ToString.Trim)
            End If

            If Convert.IsDBNull(dsData.Tables(0).Rows(0).Item("HOUSE")) Then
                strDom = ""
            Else
                strDom = ReplaceXml(dsData.Tables(0).Rows(0).Item("HOUSE").ToString.Trim)
            End If

            If Convert.IsDBNull(dsData.Tables(0).Rows(0).Item("KORPUS")) Then
                strKorpus = ""
            Else
                strKorpus = ReplaceXml(dsData.Tables(0).Rows(0).Item("KORPUS").ToString.Trim)
            End If

            If Convert.IsDBNull(dsData.Tables(0).Rows(0).Item("OFFICE")) Then
                strOfis = ""
            Else
                strOfis = ReplaceXml(dsData.Tables(0).Rows(0).Item("OFFICE").ToString.Trim)
            End If

            If Convert.IsDBNull(dsData.Tables(0).Rows(0).Item("OGRN")) Then
                strRegNum = ""
            Else
                strRegNum = dsData.Tables(0).Rows(0).Item("OGRN").ToString.Trim
            End If

            If Convert.IsDBNull(dsData.Tables(0).Rows(0).Item("DGR")) Then
                strRegDate = ""
            Else
                ' The date is first formatted as dd.MM.yyyy and then passed through ChangeSepDate
                ' before it is stored.
                strRegDate = ChangeSepDate(Format(dsData.Tables(0).Rows(0).Item("DGR"), "dd.MM.yyyy"))
            End If

            ' *** 
            ' *** Определение ИНН
            ' ***
            Dim strInnValue As String
            Dim strKPP As String
            ' strInn is cleared up front so that a record with neither INN nor KPP yields an empty
            ' string, not an earlier value.
            strInn = ""

            If Convert.IsDBNull(dsData.Tables(0).Rows(0).Item("INN")) Then
                strInnValue = ""
            Else
                strInnValue = Convert.ToString(dsData.Tables(0).Rows(0).Item("INN")).Trim
            End If

            If Convert.IsDBNull(dsData.Tables(0).Rows(0).Item("KPP")) Then
                strKPP = ""
            Else
                strKPP = Convert.ToString(dsData.Tables(0).Rows(0).Item("KPP")).Trim
            End If

            If Len(Trim(strInnValue)) > 0 Then
                strInn = strInnValue
            End If

            ' Combination rule: INN "123" with KPP "456" gives "123/456"; only KPP gives "456";
            ' only INN gives "123".
            If Len(Trim(strKPP)) > 0 Then
                If Len(Trim(strInn)) > 0 Then
                    strInn = strInn & "/" & strKPP
                Else
                    strInn = strKPP
                End If
            End If
            ReadResidentInfoFromPS = 0

        Catch err As Exception
            ReadResidentInfoFromPS = -16
            ' Unlike the other readers, this one stores only the exception message, not the full
            ' ToString text.
            strError = err.Message.ToString

            Exit Function
        Finally
            gConString.Close()
        End Try


    End Function

    ''' <summary>
    ''' Reads one partner by resident and partner ID: strP01 receives the XML-escaped NAMEP, strP02
    ''' the NAMES value and strP03 the KODS value, each trimmed or empty for NULL. It returns -4
    ''' when nothing is found and -16 with the exception text on error.
    ''' </summary>
    Public Function ReadPartnerInfo(ByVal intRESIDENT_ID As Integer, ByVal intPARTNER_ID As Integer, ByRef strP01 As String, ByRef strP02 As String, ByRef strP03 As String, ByRef strError As String) As Integer

        Dim sqlDA As SqlDataAdapter
        Dim dsData As New DataSet
        strError = ""

        ReadPartnerInfo = 0
        Try
            sqlDA = New SqlDataAdapter("EXECUTE IN_PART_SEL_BY_ID @BANK_ID = " & gBANK_ID & ", @RESIDENT_ID = " & intRESIDENT_ID & " , @PARTNER_ID = " & intPARTNER_ID, gConString)
            sqlDA.SelectCommand.CommandTimeout = gCommandTimeout
            sqlDA.Fill(dsData)
            If dsData.Tables(0).Rows.Count <= 0 Then
                ReadPartnerInfo = -4
                Exit Function
            End If

            If Convert.IsDBNull(dsData.Tables(0).Rows(0).Item("NAMEP")) Then
                strP01 = ""
            Else
                strP01 = ReplaceXml(Convert.ToString(dsData.Tables(0).Rows(0).Item("NAMEP")).Trim)
            End If

            If Convert.IsDBNull(dsData.Tables(0).Rows(0).Item("NAMES")) Then
                strP02 = ""
            Else
                strP02 = Convert.ToString(dsData.Tables(0).Rows(0).Item("NAMES")).Trim
            End If

            If Convert.IsDBNull(dsData.Tables(0).Rows(0).Item("KODS")) Then
                strP03 = ""
            Else
                strP03 = Convert.ToString(dsData.Tables(0).Rows(0).Item("KODS")).Trim
            End If

            ReadPartnerInfo = 0

        Catch err As Exception
            ReadPartnerInfo = -16
            strError = err.ToString

            Exit Function
        Finally
            gConString.Close()
        End Try

    End Function


    ''' <summary>
    ''' Fills parallel arrays, one entry per partner row linked to the PS record: name, NAMES value,
    ''' KODS code and the PRIZ_AFFILIATED flag (put into both aD146 and aF103). It returns -4 when
    ''' there are no rows and -16 with the exception text on error.
    ''' </summary>
    Public Function ReadPartnerInfo_138I_XML(ByVal intRESIDENT_ID As Integer, ByVal intPS_ID As Integer, ByRef aD101() As String, ByRef aD102() As String, ByRef aD103() As String, ByRef strError As String, Optional ByRef aD146() As String = Nothing, Optional ByRef aF103() As String = Nothing) As Integer

        Dim sqlDA As SqlDataAdapter
        Dim dsData As New DataSet
        Dim count As Integer = 0

        strError = ""

        ReadPartnerInfo_138I_XML = 0
        ' The arrays are reset to a single element before the query, so an empty result or an
        ' error leaves each one with one Nothing entry.
        ReDim aD101(0)
        ReDim aD102(0)
        ReDim aD103(0)
        ' When the caller omits the optional arrays, these ReDims affect only local copies and the
        ' flag values go nowhere.
        ReDim aD146(0)
        ReDim aF103(0)

        Try
            sqlDA = New SqlDataAdapter("EXECUTE IN_PART_SELECT_BY_PS         @BANK_ID     = " & gBANK_ID.ToString &
                                                       ",         @RESIDENT_ID = " & intRESIDENT_ID.ToString &
                                                       ",         @PS_ID       = " & intPS_ID.ToString, gConString)
            sqlDA.SelectCommand.CommandTimeout = gCommandTimeout
            sqlDA.Fill(dsData)
            If dsData.Tables(0).Rows.Count <= 0 Then
                ReadPartnerInfo_138I_XML = -4
                Exit Function
            End If

            For count = 0 To dsData.Tables(0).Rows.Count - 1

                ' Each pass grows the arrays to count + 2 elements, so after n rows they hold n +
                ' 1 entries. With 2 rows, indexes 0 and 1 are filled and index 2 stays Nothing;
                ' callers must not treat the upper bound as the row count.
                ReDim Preserve aD101(count + 1)
                ReDim Preserve aD102(count + 1)
                ReDim Preserve aD103(count + 1)
                ReDim Preserve aD146(count + 1)
                ReDim Preserve aF103(count + 1)

                If Convert.IsDBNull(dsData.Tables(0).Rows(count).Item("NAMEP")) Then
                    aD101(count) = ""
                Else
                    aD101(count) = ReplaceXml(dsData.Tables(0).Rows(count).Item("NAMEP").ToString.Trim)
                End If

                ' KODS is read before NAMES because the next test uses the code just stored.
                If Convert.IsDBNull(dsData.Tables(0).Rows(count).Item("KODS")) Then
                    aD103(count) = ""
                Else
                    aD103(count) = dsData.Tables(0).Rows(count).Item("KODS").ToString.Trim
                End If

                ' For codes 996, 997, 998 and 999 the NAMES value is always blanked, even when the
                ' column holds text.
                If Convert.IsDBNull(dsData.Tables(0).Rows(count).Item("NAMES")) Or
                    (aD103(count) = "996" Or aD103(count) = "997" Or aD103(count) = "998" Or aD103(count) = "999") Then
                    aD102(count) = ""
                Else
                    aD102(count) = dsData.Tables(0).Rows(count).Item("NAMES").ToString.Trim
                End If

                If Convert.IsDBNull(dsData.Tables(0).Rows(count).Item("PRIZ_AFFILIATED")) Then
                    aD146(count) = ""
                    aF103(count) = ""
                Else
                    aD146(count) = dsData.Tables(0).Rows(count).Item("PRIZ_AFFILIATED").ToString.Trim
                    aF103(count) = dsData.Tables(0).Rows(count).Item("PRIZ_AFFILIATED").ToString.Trim
                End If
            Next

            ReadPartnerInfo_138I_XML = 0

        Catch err As Exception
            ReadPartnerInfo_138I_XML = -16
            strError = err.ToString

            Exit Function
        Finally
            gConString.Close()
        End Try


    End Function

    ''' <summary>
    ''' Appends every KOD from IZMEN_ZADOL_SELECT to the given combo box without clearing it first,
    ''' so a second call duplicates the items. It returns 8 with a message when the list is empty
    ''' and 16 with a message on error.
    ''' </summary>
    Public Function Read_IZMEN_ZADOL(ByRef CmbKODZ As ComboBox) As Integer
        ' [IZMEN_ZADOL]
        Dim sqlDA As SqlDataAdapter
        Dim dsData As New DataSet
        Dim intCountRows As Integer

        Try
            sqlDA = New SqlDataAdapter("EXECUTE IZMEN_ZADOL_SELECT ", gConString)
            sqlDA.SelectCommand.CommandTimeout = gCommandTimeout
            sqlDA.Fill(dsData)

            ' *****
            ' * Выборка из справочника видов оснований изменения задолженности пуста
            ' *****
            If dsData.Tables(0).Rows.Count <= 0 Then
                Read_IZMEN_ZADOL = 8
                MsgError("Справочник видов оснований изменения задолженности пуст.", "Сообщение")
                Exit Function
            End If
            ' *** 
            ' *** Перенос списка кодов в ComboBox
            ' ***
            For intCountRows = 0 To dsData.Tables(0).Rows.Count - 1
                ' The raw column value is added, not a string, so the combo box shows the value's
                ' own ToString.
                CmbKODZ.Items.Add(dsData.Tables(0).Rows(intCountRows).Item("KOD"))
            Next

            Read_IZMEN_ZADOL = 0

        Catch err As Exception
            Read_IZMEN_ZADOL = 16

            MsgError("Ошибка чтения Справочника видов оснований изменения задолженности." & vbCrLf & err.ToString, "Сообщение об ошибке")
            Exit Function
        Finally
            gConString.Close()
        End Try

    End Function


    ''' <summary>
    ''' Adds the values of one result column to any object that exposes Items.Add, using late
    ''' binding on toFill. The column name is sent to OPLATA_SELECT_FOR_EFILTR as a parameter and
    ''' then used again to pick the column out of the result. The resident comes from MDI.CurrentID.
    ''' </summary>
    Public Function Read_EXTENDED_FILTER(ByRef toFill As Object, ByVal NameColumn As String) As Integer
        Dim sqlDA As SqlDataAdapter
        Dim dsData As New DataSet
        Dim intCountRows As Integer

        Dim strSqlText As String = ""
        Try

            strSqlText = "EXECUTE OPLATA_SELECT_FOR_EFILTR  @BANK_ID     = " & gBANK_ID.ToString &
                                                                     ",  @RESIDENT_ID = " & MDI.CurrentID.RESIDENT_ID.ToString &
                                                                     ",  @NAME_COLUMN = @NAME_COLUMN"

            sqlDA = New SqlDataAdapter(strSqlText, gConString)
            sqlDA.SelectCommand.Parameters.AddWithValue("@NAME_COLUMN", If(NameColumn, ""))
            sqlDA.SelectCommand.CommandTimeout = gCommandTimeout
            sqlDA.Fill(dsData)

            ' An empty result adds nothing and still returns 0, unlike the reference-list readers,
            ' which treat empty as 8.
            For intCountRows = 0 To dsData.Tables(0).Rows.Count - 1
                toFill.Items.Add(dsData.Tables(0).Rows(intCountRows).Item(NameColumn).ToString())
            Next
            Read_EXTENDED_FILTER = 0

        Catch err As Exception
            Read_EXTENDED_FILTER = 16
            MsgError("Ошибка чтения информации." & vbCrLf & err.ToString, "Сообщение об ошибке")
            Exit Function
        Finally
            gConString.Close()
        End Try

    End Function

    ' ******************************************************************
    ' * Наполнение CheckedListBox кодами и наименованиями валют
    ' ******************************************************************

    Public Function FillChkLstNameValw(ByVal cmb As ComboBox, ByRef ChkLstBox As CheckedListBox) As Integer
        ' Adds "code - name" items, for example "USD - " followed by NAMEV for a combo item " USD
        ' ", making one VALW_SELECT_NAME call per combo item. It stops and returns 8 at the first
        ' code without a row, keeping the items already added and showing no message; it returns
        ' 16 with a message on an exception.
        Dim sqlDA As New SqlDataAdapter
        Dim intCountRows As Integer
        Dim dsData As New DataSet

        Try
            For intCountRows = 0 To cmb.Items.Count - 1
                sqlDA = New SqlDataAdapter("EXECUTE  VALW_SELECT_NAME @KOD= @KOD", gConString)
                sqlDA.SelectCommand.Parameters.AddWithValue("@KOD", Convert.ToString(cmb.Items(intCountRows)).Trim)
                ' Clearing the DataSet before each Fill is required: otherwise rows would pile up
                ' in Tables(0) and Rows(0) would keep returning the first currency's name.
                dsData.Clear()
                sqlDA.SelectCommand.CommandTimeout = gCommandTimeout
                sqlDA.Fill(dsData)
                If dsData.Tables(0).Rows.Count <= 0 Then
                    FillChkLstNameValw = 8
                    Exit Function
                End If

                ChkLstBox.Items.Add(Convert.ToString(cmb.Items(intCountRows)).Trim & " - " & Convert.ToString(dsData.Tables(0).Rows(0).Item("NAMEV")))

            Next

            FillChkLstNameValw = 0

        Catch err As Exception
            FillChkLstNameValw = 16
            MsgError("Ошибка чтения информации из таблицы VALW." & vbCrLf & err.ToString, "Сообщение об ошибке")
            Exit Function
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Ticks every item in turn; each SetItemChecked call can raise the list's ItemCheck event.
    ''' </summary>
    Public Sub ChkLstBoxSelectAll(ByRef ChkLstBox As CheckedListBox)
        Dim intCountRows As Integer
        For intCountRows = 0 To ChkLstBox.Items.Count - 1
            ChkLstBox.SetItemChecked(intCountRows, True)
        Next
    End Sub

    ''' <summary>
    ''' The same loop as ChkLstBoxSelectAll, but it clears every check mark.
    ''' </summary>
    Public Sub ChkLstBoxUnSelectAll(ByRef ChkLstBox As CheckedListBox)
        Dim intCountRows As Integer
        For intCountRows = 0 To ChkLstBox.Items.Count - 1
            ChkLstBox.SetItemChecked(intCountRows, False)
        Next
    End Sub

    ''' <summary>
    ''' Returns False at the first character that matches an entry from Path.GetInvalidPathChars,
    ''' and True otherwise; an empty path returns True. Mid is 1-based, so the loop runs from 1 to
    ''' Length.
    ''' </summary>
    Public Function CheckInvalidPathChars(ByVal sPath As String) As Boolean
        Dim increment As Integer
        Dim indexIPC As Integer
        Dim cIPC As Char
        CheckInvalidPathChars = True
        ' Проверка одного пути
        For increment = 1 To sPath.Length
            cIPC = CChar(Mid(sPath, increment, 1))
            ' Each character is compared against the whole invalid set, so the work grows with the
            ' path length times the size of that set.
            For indexIPC = 0 To Path.GetInvalidPathChars.Length - 1
                If cIPC = Path.GetInvalidPathChars(indexIPC) Then
                    CheckInvalidPathChars = False
                    Exit Function
                End If
            Next indexIPC
        Next increment
    End Function

    ''' <summary>
    ''' Adds "KOD - NAMEOP_INS" items for operation types valid on the given date to any object with
    ''' Items.Add, without clearing it first. It returns 8 with a message when the list is empty and
    ''' 16 with a message on error.
    ''' </summary>
    Public Function Read_VIDOP_ForCheckedListBox(ByRef ChkList As Object, ByVal sDATE_OPR As String) As Integer
        ' [VIDOP_SELECT]
        Dim sqlDA As SqlDataAdapter
        Dim dsData As New DataSet
        Dim intCountRows As Integer

        Try
            ' TYPE is fixed at 0, and the date string goes through Common.FormatDateForSQL before
            ' it is placed in the command text.
            sqlDA = New SqlDataAdapter("EXECUTE VIDOP_SELECT" &
                                       " @TYPE = 0, @D_DOC = " & Common.FormatDateForSQL(sDATE_OPR),
                                       gConString)
            sqlDA.SelectCommand.CommandTimeout = gCommandTimeout
            sqlDA.Fill(dsData)

            ' *****
            ' * Выборка из справочника видов операций пуста
            ' *****
            If dsData.Tables(0).Rows.Count <= 0 Then
                Read_VIDOP_ForCheckedListBox = 8
                MsgError("Справочник видов операций пуст.", "Сообщение")
                Exit Function
            End If
            ' *** 
            ' *** Перенос списка видов операций в ListBox
            ' ***
            For intCountRows = 0 To dsData.Tables(0).Rows.Count - 1
                ' The & operator turns both column values into text, so a NULL name gives an empty
                ' string after the dash.
                ChkList.Items.Add(dsData.Tables(0).Rows(intCountRows)("KOD") & " - " & dsData.Tables(0).Rows(intCountRows)("NAMEOP_INS"))
            Next

            Read_VIDOP_ForCheckedListBox = 0

        Catch err As Exception
            Read_VIDOP_ForCheckedListBox = 16

            MsgError("Ошибка чтения информации из таблицы  VIDOP." & vbCrLf & err.ToString, "Сообщение об ошибке")
            Exit Function
        Finally
            gConString.Close()
        End Try

    End Function


End Module
