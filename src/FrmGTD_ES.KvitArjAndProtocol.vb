' Builds and stores a rejection receipt for an archive of electronic messages, and provides the
' form's load-protocol writer and its smaller UI handlers. MakeXML_KVIT_ARJ runs three steps in a
' fixed order. It writes the receipt XML to disk, registers the archive through GTD_ARJ_FTS_INSERT
' to get an ID, then reads the receipt file back and stores its bytes under that ID with
' GTD_ARJ_FTS_UPDATE. The protocol helpers share the sw/fsw fields. StartWriteProtokol must open
' them before any Write* call, and CloseProtokol releases them. PSExistAndOpen checks an account
' number against the PS table and reports the result as a numeric code.
Imports System.Data.SqlClient
Imports System.IO
Imports ClosedXML.Excel
Imports System.Xml
Imports System.IO.Stream
Imports System.Text
Imports System.Math
Imports BCCAS.Data

Partial Public Class FrmGTD_ES
    Inherits System.Windows.Forms.Form


    '========================================================================================
    ' Процедура      : MakeXML_KVIT_ARJ
    ' Входные данные : sFullPathToKVIT - полный путь к файлу с квитанцией (включая его в себя)
    ' Выходные данные: признак ошибки
    ' Назначение     : Формирование и сохранение файла-квитанции о непринятии архивного файла фактурных ЭС
    '========================================================================================
    Public Function MakeXML_KVIT_ARJ(ByVal sFullPathToKVIT As String) As Boolean

        Dim sqlDA As SqlClient.SqlDataAdapter
        Dim DS_Result As DataSet

        Dim RetCode As Integer
        Dim RetCodeGTD_ES_FTS As Integer
        Dim RetCodeGTD_ES_BLOB As Integer

        Dim outPathToKVIT As String
        Dim KvitDir As String
        Dim outKvit As String
        Dim sDATE_KVIT As String
        Dim sTIME_KVIT As String
        Dim sKLIENT_FTS As String
        Dim DirSpravka As String
        Dim outARJN As String
        Dim NameParnerARJ As String

        Dim bChangeCreationTimeARJFile As Boolean

        Dim gtdARJFTSID As String
        gtdARJFTSID = ""

        Dim ARJ_FILENAME As String

        ' For an archive named ESDT_1234_0001.ARJ, outARJN is ESDT_1234_0001 and ARJ_FILENAME is
        ' ESDT_1234_0001.ARJ. These are used below for the receipt name and the substring fields.
        outARJN = Path.GetFileNameWithoutExtension(tbARJName.Text.Trim())
        ARJ_FILENAME = Path.GetFileName(tbARJName.Text.Trim())

        Dim sFROMARJDATE_F As DateTime
        ' One timestamp is captured here and reused. It feeds the DATE_KVIT/TIME_KVIT elements and
        ' the creation time stamped on the receipt file, so they agree.
        sFROMARJDATE_F = Date.Now()

        Dim sDATE As String
        Dim sTIME As String = ""
        ' The FileInfo supplies the archive's size and times, which go both into the XML and into
        ' the insert call.
        Dim fi As New FileInfo(tbARJName.Text.Trim())

        Dim sKLIENT_BNK As String
        sKLIENT_BNK = ""

        Dim sRezume As String
        ' Only the first character of this text ("1") is written as the result code, in the XML
        ' and in the @REZ_ARJ_BNK parameter.
        sRezume = "1 – архивный файл электронных сообщений не принят"

        Dim sb As New StringBuilder
        MakeXML_KVIT_ARJ = False

        bChangeCreationTimeARJFile = False

        outPathToKVIT = sFullPathToKVIT.Trim

        ' The receipt is named "ER" plus the archive name without extension, with .xml. Any
        ' earlier receipt for the same archive is deleted first, and a failed delete is ignored.
        KvitDir = outPathToKVIT + "\ER" + outARJN.Trim + ".xml"
        Try
            Kill(KvitDir)
        Catch ex As Exception

        End Try

        Dim fs As FileStream
        ' If the file cannot be created, the method exits before any XML is built or any database
        ' call is made.
        Try
            ' Сначала формируем файл-квитанцию
            fs = New FileStream(KvitDir, FileMode.Create, FileAccess.Write)

        Catch ex As Exception
            MsgBox("Ошибка при создании файла :" & vbNewLine &
              KvitDir + vbNewLine +
              ex.ToString, MsgBoxStyle.Exclamation, Text)
            GoTo ExitProc
        End Try

        Try
            sb.Append("<?xml version=""1.0"" encoding=""windows-1251""?>" + vbNewLine)
            sb.Append("<KVIT_ARJ_BNK>" + vbNewLine)
            ' Fixed offsets: characters 5–8 and 10–13 of the base name. For ESDT_1234_0001 that
            ' gives 1234 and 0001. A base name shorter than 14 characters throws here, and the
            ' catch below closes and deletes the partial receipt.
            sb.Append("<ARJ_REGN_B>" + outARJN.Trim.Substring(5, 4) + "</ARJ_REGN_B>" + vbNewLine)
            sb.Append("<ARJ_FIL_B>" + outARJN.Trim.Substring(10, 4) + "</ARJ_FIL_B>" + vbNewLine)
            sb.Append("<ARJ_BNK>" + ARJ_FILENAME.Trim + "</ARJ_BNK>" + vbNewLine)
            sb.Append("<SIZE_ARJ_BNK>" + (fi.Length).ToString() + "</SIZE_ARJ_BNK>" + vbNewLine)
            ' The creation time is used when its year passes the check, otherwise the last write
            ' time. Date and time come from the same source, and this date string is reused later
            ' for @DATE_ARJ_BNK.
            If Year(fi.CreationTime) >= 2011 Then
                sKLIENT_BNK = ChangeSepDate(Format(fi.CreationTime, "dd.MM.yyyy"))
            Else
                sKLIENT_BNK = ChangeSepDate(Format(fi.LastWriteTime, "dd.MM.yyyy"))
            End If
            sb.Append("<DATE_ARJ_BNK>" + sKLIENT_BNK + "</DATE_ARJ_BNK>" + vbNewLine)

            If Year(fi.CreationTime) >= 2011 Then
                sTIME = Format(fi.CreationTime, "HH:mm:ss")
            Else
                sTIME = Format(fi.LastWriteTime, "HH:mm:ss")
            End If
            sb.Append("<TIME_ARJ_BNK>" + sTIME + "</TIME_ARJ_BNK>" + vbNewLine)
            sb.Append("<REZ_ARJ_BNK>" + sRezume.Substring(0, 1) + "</REZ_ARJ_BNK>" + vbNewLine)
            ' The combo index is offset by one into arARJError, so combo item 3 reads
            ' arARJError(2). The same offset appears again in the insert parameters below.
            sb.Append("<KOD_ERR>" + arARJError(cmbErrorARJ.SelectedIndex - 1).KOD + "</KOD_ERR>" + vbNewLine)
            sb.Append("<NAM_ERR>" + arARJError(cmbErrorARJ.SelectedIndex - 1).NAME + "</NAM_ERR>" + vbNewLine)
            sb.Append("<DATE_KVIT>" + ChangeSepDate(Format(sFROMARJDATE_F, "dd.MM.yyyy")) + "</DATE_KVIT>" + vbNewLine)
            sb.Append("<TIME_KVIT>" + Format(sFROMARJDATE_F, "HH:mm:ss") + "</TIME_KVIT>" + vbNewLine)
            sb.Append("<OPER>" + cmbFIO.Text.Trim() + "</OPER>" + vbNewLine)
            sb.Append("<TEL_OPER>" + tbTELEFON.Text.Trim() + "</TEL_OPER>" + vbNewLine)
            sb.Append("</KVIT_ARJ_BNK>" + vbNewLine)

            Dim writer As StreamWriter
            ' The XML is written in code page 1251, matching the encoding declared in its header.
            writer = New StreamWriter(fs, System.Text.Encoding.GetEncoding(1251))

            writer.Write(sb.ToString)

            writer.Close()
            fs.Close()

            ' The file is closed before its creation time is set to the receipt timestamp.
            File.SetCreationTime(KvitDir, sFROMARJDATE_F)

        Catch ex As Exception
            Try
                fs.Close()
                Kill(KvitDir)
            Catch ex1 As Exception

            End Try

            MsgBox("Ошибка при формировании квитанции о непринятии архивного файла." + vbNewLine +
                   ex.ToString, MsgBoxStyle.Exclamation, Text)
            GoTo ExitProc
        End Try
        '---------------------------------------------------------------------------------
        ' вставка информации об архивном файле в таблицу GTD_ARJ_FTS

        DS_Result = New DataSet

        DirSpravka = ""

        Try
            ' Date and time are joined as "dd<sep>MM<sep>yyyy HH:mm:ss" and converted by
            ' FormatDateForSQL3 for the @DATE_ARJ_BNK value inlined in the command.
            DirSpravka = sKLIENT_BNK + " " + sTIME

            ' The bank ID, size, date, error code and user ID are concatenated into the EXECUTE
            ' text. The text fields go in as named parameters added just below. The result set
            ' must contain RC and GTD_ARJ_FTS_ID columns.
            sqlDA = New SqlClient.SqlDataAdapter("EXECUTE GTD_ARJ_FTS_INSERT @BANK_ID	        = " + gBANK_ID.ToString() +
                                                 ", @ARJ_BNK          = @ARJ_BNK" +
                                                 ",  @ARJ_REGN_B       = @ARJ_REGN_B" +
                                                 ",  @ARJ_FIL_B        = @ARJ_FIL_B" +
                                                 ",  @SIZE_ARJ_BNK     = " + (fi.Length).ToString() +
                                                 ",  @DATE_ARJ_BNK     = " + FormatDateForSQL3(DirSpravka) +
                                                 ",  @REZ_ARJ_BNK	    = @REZ_ARJ_BNK" +
                                                 ",  @KOD_ERR	        = " & Convert.ToInt16(arARJError(cmbErrorARJ.SelectedIndex - 1).KOD) &
                                                 ",  @NAME_ERR         = @NAME_ERR" +
                                                 ",  @OPER             = @OPER" +
                                                 ",  @TEL_OPER         = @TEL_OPER" +
                                                 ",  @UID	            = " + BCCAS.Current.User.UID.ToString() +
                                                 ",  @GTD_ARJ_FTS_ID   = 0, @RC               = 0", gConString)
            sqlDA.SelectCommand.Parameters.AddWithValue("@ARJ_BNK", ARJ_FILENAME.Trim())
            sqlDA.SelectCommand.Parameters.AddWithValue("@ARJ_REGN_B", outARJN.Trim.Substring(5, 4))
            sqlDA.SelectCommand.Parameters.AddWithValue("@ARJ_FIL_B", outARJN.Trim.Substring(10, 4))
            sqlDA.SelectCommand.Parameters.AddWithValue("@REZ_ARJ_BNK", sRezume.Substring(0, 1))
            sqlDA.SelectCommand.Parameters.AddWithValue("@NAME_ERR", If(arARJError(cmbErrorARJ.SelectedIndex - 1).NAME, ""))
            sqlDA.SelectCommand.Parameters.AddWithValue("@OPER", cmbFIO.Text.Trim)
            sqlDA.SelectCommand.Parameters.AddWithValue("@TEL_OPER", tbTELEFON.Text.Trim)

            sqlDA.SelectCommand.CommandTimeout = gCommandTimeout
            sqlDA.Fill(DS_Result)

            ' RC 10 aborts. RC 0 captures the new ID. Any other non-zero RC leaves gtdARJFTSID as
            ' an empty string, and the method continues to the update step.
            RetCodeGTD_ES_FTS = DS_Result.Tables(0).Rows(0).Item("RC")
            If Not RetCodeGTD_ES_FTS = 0 Then
                If RetCodeGTD_ES_FTS = 10 Then
                    MsgError("Ошибка при добавлении/коррекции сведений об архивном файле " + ARJ_FILENAME.Trim, Text)
                    GoTo ExitProc
                End If
            Else
                gtdARJFTSID = DS_Result.Tables(0).Rows(0).Item("GTD_ARJ_FTS_ID")
            End If
        Catch ex As Exception
            MsgError("Ошибка при добавлении/коррекции сведений об архивном файле " + ARJ_FILENAME.Trim + vbNewLine + ex.ToString, Text)
            GoTo ExitProc
        Finally
            ' gConString is a shared connection. It is closed here whether the insert succeeds or
            ' fails.
            gConString.Close()
        End Try

        '---------------------------------------------------------------------------------
        ' запись квитанции в таблицу GTD_ARJ_FTS

        Dim KVIT() As Byte
        ReDim KVIT(0)

        ' The receipt just written is read back whole into KVIT. The array is sized to the file
        ' length so the bytes can be passed as the @KVIT blob.
        Dim fso As New FileStream(KvitDir, FileMode.OpenOrCreate, FileAccess.Read)
        ReDim KVIT(fso.Length - 1)

        Try
            fso.Read(KVIT, 0, fso.Length)

        Catch ioe As IOException
            KVIT = Nothing
            MsgBox("Ошибка при чтении файла с квитанцией:" + vbNewLine +
                   KvitDir.Trim + vbNewLine +
                   ioe.Message + vbNewLine +
                   ioe.Source.ToString,
                   MsgBoxStyle.Exclamation,
                   "Чтение файла с квитанцией.")
            GoTo ExitProc
        Finally
            fso.Close()
        End Try

        '---------------------------------------------------------------------------------

        Try
            ' Unlike the adapter above, ExecuteNonQuery needs the connection opened explicitly.
            ' The Finally block closes it again.
            gConString.Open()
            Dim sqlCmd As New SqlClient.SqlCommand
            sqlCmd.CommandType = CommandType.StoredProcedure
            sqlCmd.CommandText = "GTD_ARJ_FTS_UPDATE"
            sqlCmd.Connection = gConString

            ' @RC is declared as an Output parameter so the procedure's status can be read after
            ' execution.
            sqlCmd.Parameters.Add(New SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))
            sqlCmd.Parameters.Add(New SqlParameter("@BANK_ID", gBANK_ID))
            sqlCmd.Parameters.Add(New SqlParameter("@GTD_ARJ_FTS_ID", gtdARJFTSID))
            sqlCmd.Parameters.Add(New SqlParameter("@KVIT_FILEPATH", KvitDir))
            sqlCmd.Parameters.Add(New SqlParameter("@KVIT_FILENAME", Path.GetFileName(KvitDir)))
            sqlCmd.Parameters.Add(New SqlParameter("@KVIT", KVIT))

            sqlCmd.ExecuteNonQuery()

            ' Only RC 10 is treated as a failure. Zero or any other value falls through to the
            ' True result.
            RetCodeGTD_ES_BLOB = sqlCmd.Parameters("@RC").Value

            If Not RetCodeGTD_ES_BLOB = 0 Then
                If RetCodeGTD_ES_BLOB = 10 Then
                    MsgBox("Ошибка при сохранении квитанции " + KvitDir, MsgBoxStyle.Exclamation, Text)
                    GoTo ExitProc
                End If
            End If
        Catch ex As Exception
            MsgBox("Ошибка при коррекции информации в таблице GTD_ARJ_FTS." + vbNewLine +
                   ex.ToString, MsgBoxStyle.Exclamation, Text)
            GoTo ExitProc
        Finally
            gConString.Close()
        End Try

        ' в случае отказа
        MakeXML_KVIT_ARJ = True

ExitProc:
    End Function

    '=======================================================================================================
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click


        ' Does nothing when the current grid row has no file name.
        If Not GridDoc.CurrentRow.Cells("FileName").FormattedValue.ToString().Trim().Length > 0 Then
            Exit Sub
        End If

        Dim strPathFileNameSource As String 'полный путь к файлу со спецификацией
        Dim strPathFileNameDest As String 'полный путь к файлу, копируемому из appPath

        Dim strPath As String
        Dim FileName As String = ""

        strPathFileNameSource = tbPathToEM.Text.Trim + "\" + GridDoc.CurrentRow.Cells("FileName").FormattedValue.ToString().Trim
        If Not File.Exists(strPathFileNameSource) Then
            Beep()
            MsgBox("Не найден файл " + strPathFileNameSource, MsgBoxStyle.Information, Text)
            Exit Sub
        End If

        ' The stylesheet must sit in the same directory as the selected message. When it is
        ' missing there, it is copied from gAppBCCASPath, and the method stops with a message if
        ' the application folder lacks it too.
        FileName = "esdt_bnk.xsl"

        strPath = Path.GetDirectoryName(strPathFileNameSource)
        ' Mid with Len returns the last character. This adds a trailing backslash only when one is
        ' absent, so the two parts concatenate into a valid path.
        If Not Mid(strPath, Len(strPath), 1) = "\" Then
            strPath = strPath + "\"
        End If

        If Not File.Exists(strPath + FileName) Then
            If Mid(Trim(gAppBCCASPath), Len(Trim(gAppBCCASPath)), 1) = "\" Then
                strPathFileNameDest = gAppBCCASPath + FileName
            Else
                strPathFileNameDest = gAppBCCASPath + "\" + FileName
            End If

            If Not File.Exists(strPathFileNameDest) Then
                Beep()
                MsgBox("Не найден файл " + strPathFileNameDest, MsgBoxStyle.Information, Text)
                Exit Sub
            Else
                FileCopy(strPathFileNameDest, strPath + FileName)
            End If
        End If

        ' открыть файл
        Try
            ' The file is opened through the viewer registered for its type. Any error is reported
            ' rather than propagated.
            ShowByViewerFromReestr(strPathFileNameSource, Handle, False)
        Catch ex As Exception
            MsgError("Ошибка при просмотре файла " + strPathFileNameSource + vbNewLine + ex.ToString, Text)
        End Try

    End Sub


    '=======================================================================================================
    Function PSExistAndOpen(ByVal N_PS As String, ByRef pRESIDENT_ID As Integer, ByRef pPS_ID As Integer) As Integer
        ' 0- все ОК, 29 - в реестре отсутствует счет с таким номером (PS_ID), 30 - счет закрыт 
        Dim DS As New DataSet

        PSExistAndOpen = 0

        Try
            Dim sqlDA As SqlClient.SqlDataAdapter
            ' @BY_N_PS_DR is passed the literal '*'. Only the first row of the result is examined.
            sqlDA = New SqlClient.SqlDataAdapter("EXECUTE PS_SELECT_BY_N_PS  @BANK_ID     = " + gBANK_ID.ToString() + ", @N_PS        = @N_PS, @BY_N_PS_DR  = '*'", gConString)
            sqlDA.SelectCommand.Parameters.AddWithValue("@N_PS", If(N_PS, ""))
            sqlDA.SelectCommand.CommandTimeout = gCommandTimeout
            sqlDA.Fill(DS)

            If DS.Tables(0).Rows.Count <= 0 Then
                PSExistAndOpen = 29
                ' Exit Function inside Try still runs the Finally block, so the shared connection
                ' is closed on this path too.
                Exit Function
            End If

            pRESIDENT_ID = DS.Tables(0).Rows(0).Item("RESIDENT_ID")
            pPS_ID = DS.Tables(0).Rows(0).Item("PS_ID")

            ' A null O_CLOSE, or any value not in the list, leaves the result at 0.
            If Not IsDBNull(DS.Tables(0).Rows(0).Item("O_CLOSE")) Then
                If DS.Tables(0).Rows(0).Item("O_CLOSE").ToString.Trim = "7.1.1" Or _
                DS.Tables(0).Rows(0).Item("O_CLOSE").ToString.Trim = "7.1.3" Or _
                DS.Tables(0).Rows(0).Item("O_CLOSE").ToString.Trim = "3.18.1" Or _
                DS.Tables(0).Rows(0).Item("O_CLOSE").ToString.Trim = "15.1" Or _
                DS.Tables(0).Rows(0).Item("O_CLOSE").ToString.Trim = "3671-У" Or _
                DS.Tables(0).Rows(0).Item("O_CLOSE").ToString.Trim = "6.1.1" Or _
                DS.Tables(0).Rows(0).Item("O_CLOSE").ToString.Trim = "6.1.3" Or _
                DS.Tables(0).Rows(0).Item("O_CLOSE").ToString.Trim = "6.1.4" Or _
                DS.Tables(0).Rows(0).Item("O_CLOSE").ToString.Trim = "13.1" Then
                    PSExistAndOpen = 30

                End If
            End If

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы PS." + vbNewLine + ex.ToString, "Сообщение об ошибке")
            PSExistAndOpen = 29
        Finally
            gConString.Close()
        End Try

    End Function

    ''' <summary>
    ''' Creates the protocol directory if needed and opens a new file named
    ''' yyyyMMdd_HHmmss_ES_Load.txt. The file is held open in fsw/sw for the Write* helpers until
    ''' CloseProtokol. Errors are only shown in a message, so sw may stay unassigned.
    ''' </summary>
    Private Sub StartWriteProtokol()
        Try
            If Not Directory.Exists(gPathProtokol.Trim) Then
                Directory.CreateDirectory(gPathProtokol.Trim)
            End If

            strProtokolFileName = gPathProtokol.Trim + "\" + Format(Now(), "yyyyMMdd_HHmmss") + "_ES_Load.txt"
            fsw = New FileStream(strProtokolFileName, FileMode.Create, FileAccess.Write)
            ' Encoding.Default writes the protocol in the system's ANSI code page.
            sw = New StreamWriter(fsw, System.Text.Encoding.Default)
            ' The protocol starts with its own file path, followed by a separator line and header
            ' rows.
            WriteRow(strProtokolFileName)
            WriteLine()

            WriteRow(gASVKB_FullName)
            WriteEnter()

            WriteRow("Протокол приёма электронных сообщений (ЭС) из ФТС России, содержащих информацию о декларациях на товары.")
            WriteEnter()
            WriteLine()
            WriteRow("Дата и время приёма   : " + Format(Now(), "dd.MM.yyyy HH:mm:ss"))
            WriteRow("Путь к ЭС             : " + tbPathToEM.Text.Trim)
            WriteEnter()

        Catch ex As Exception
            MsgError("Ошибка при подготовке протокола приёма: " + ex.Message.ToString, "Сообщение об ошибке")
        End Try
    End Sub

    ''' <summary>
    ''' Each helper writes to the shared sw and relies on StartWriteProtokol having opened it.
    ''' </summary>
    Private Sub WriteString(ByVal str As String)
        sw.Write(str)
    End Sub
    Private Sub WriteRow(ByVal str As String)
        sw.Write(str + vbNewLine)
    End Sub
    Private Sub WriteLine()
        sw.Write("------------------------------------------------------------------------------------" + vbNewLine)
    End Sub
    Private Sub WriteEnter()
        sw.Write(vbNewLine)
    End Sub
    Private Sub WriteEnter2()
        sw.Write(vbNewLine + vbNewLine)
    End Sub
    Private Sub WriteTab()
        sw.Write(vbTab)
    End Sub
    ''' <summary>
    ''' Writes the message on one line and the error text on the next. The error text is preceded by
    ''' a tab.
    ''' </summary>
    Private Sub WriteError(ByVal str As String, ByVal ex As String)
        WriteRow(str)
        WriteTab()
        WriteRow(ex)
    End Sub

    ''' <summary>
    ''' Writes the summary only when intALL is positive. The ErrAddPD line is added only when that
    ''' count is positive.
    ''' </summary>
    Private Sub WriteSchet(ByVal intALL As Integer, _
                           ByVal intOK As Integer, _
                           ByVal intBAD As Integer, _
                           ByVal PR1_DU_ES As Integer, _
                           ByVal ErrAddPD As Integer)
        If intALL > 0 Then
            WriteEnter2()
            WriteRow("Всего обработано ЭС    - " + intALL.ToString)
            WriteRow("из них:")
            WriteRow("загружено без ошибок      - " + intOK.ToString)
            WriteRow("не загружено из-за ошибок  - " + intBAD.ToString)
            WriteRow("с признаком завышения стоимости ввозимых на территорию РФ товаров  - " + PR1_DU_ES.ToString)
            If ErrAddPD > 0 Then
                WriteRow("с ошибкой в процессе переноса в ВБК информации о ДТ  - " + ErrAddPD.ToString)
            End If

            WriteRow("")
        End If
    End Sub

    ''' <summary>
    ''' Appends the end time and a separator, then closes the writer and the stream. Exceptions are
    ''' swallowed so closing never interrupts the caller.
    ''' </summary>
    Private Sub CloseProtokol()
        Try
            WriteRow("Конец приёма : " + Format(Now(), "dd.MM.yyyy HH:mm:ss"))
            WriteLine()

            sw.Close()
            fsw.Close()
        Catch ex As Exception
        End Try
    End Sub


    Private Sub btnProt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProt.Click
        OpenProtokol()
    End Sub

    ''' <summary>
    ''' Opens the most recent protocol named in strProtokolFileName in Notepad. Shell is called with
    ''' Wait=False, so the form does not block.
    ''' </summary>
    Private Sub OpenProtokol()
        If Not File.Exists(strProtokolFileName.Trim) Then
            MsgError("Не найден файл протокола: " + vbNewLine + strProtokolFileName.Trim.ToString, "Сообщение об ошибке")
            Exit Sub
        End If

        Try
            Shell("notepad.exe " + strProtokolFileName, AppWinStyle.NormalNoFocus, False)

        Catch ex As Exception
            MsgError("Ошибка при открытии файла: " + strProtokolFileName + vbNewLine + ex.Message.ToString, "Сообщение об ошибке")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enabling the option pre-fills an empty folder name with today's date as dd.MM.yyyy.
    ''' Disabling it clears the name.
    ''' </summary>
    Private Sub chkNewDirectory_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNewDirectory.CheckedChanged
        tbNewDirectory.Enabled = chkNewDirectory.Checked
        If chkNewDirectory.Checked And tbNewDirectory.Text.Trim.Length = 0 Then
            tbNewDirectory.Text = Format(Date.Now, "dd.MM.yyyy")
        End If
        If Not chkNewDirectory.Checked Then
            tbNewDirectory.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The dialog starts at the stored path only when that path, with its trailing backslash
    ''' removed, resolves through Dir as a directory. Lookup errors are ignored.
    ''' </summary>
    Private Sub BtnFolderBrowserEM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowserEM.Click
        Dim FolderSelected As String
        Dim pathFromFTS_1459PP_EM As String

        pathFromFTS_1459PP_EM = gPathFromFTS_1459PP_EM.Trim

        If pathFromFTS_1459PP_EM.Length > 0 Then
            If pathFromFTS_1459PP_EM.Substring(pathFromFTS_1459PP_EM.Length - 1, 1) = "\" Then
                pathFromFTS_1459PP_EM = pathFromFTS_1459PP_EM.Substring(0, pathFromFTS_1459PP_EM.Length - 1)
            End If
            Try
                If Not Dir(pathFromFTS_1459PP_EM, FileAttribute.Directory).Trim.Length = 0 Then
                    FolderBrowserDialog1.SelectedPath = pathFromFTS_1459PP_EM
                End If
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If

        ' After a confirmed choice, the path is persisted with SetPath only if it exists as a
        ' directory. It is always kept in the global and used to refill the grid.
        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK AndAlso FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
            tbPathToEM.Text = FolderBrowserDialog1.SelectedPath
            If Not Dir(tbPathToEM.Text, FileAttribute.Directory).Trim.Length = 0 Then
                SetPath(False, "PathFromFTS_1459PP_EM", tbPathToEM.Text.Trim)
            End If

            gPathFromFTS_1459PP_EM = tbPathToEM.Text.Trim

            ' заполнить грид
            FillGrid(tbPathToEM.Text)
        End If
        ' The dialog is disposed after each use, so every click works on a fresh state.
        FolderBrowserDialog1.Dispose()
    End Sub

    Private Sub BtnFileBrowserARJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFileBrowserARJ.Click
        OpenFileDialog1.Title = "Выбор архивного файла ЭС"
        ' The pattern ESDT_*ARJ has no dot, so it matches any name that starts with ESDT_ and ends
        ' with ARJ.
        OpenFileDialog1.Filter = "Архивный файл (ESDT_*.ARJ)|ESDT_*ARJ"
        OpenFileDialog1.InitialDirectory = gPathFromFTS_1459PP_ARJ_EM + "\"
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tbARJName.Text = OpenFileDialog1.FileName
        End If
        OpenFileDialog1.Dispose()
    End Sub

    Private Sub btnPrimShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrimShow.Click
        ' Shows the current error text of cmbErrorARJ in a modal FrmShow window.
        Dim frmPrim = New FrmShow(cmbErrorARJ.Text, Name, "")
        frmPrim.ShowDialog()
    End Sub

    ''' <summary>
    ''' The show button is enabled only while the error combo has non-blank text.
    ''' </summary>
    Private Sub cmbErrorARJ_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbErrorARJ.SelectedIndexChanged
        If cmbErrorARJ.Text.Trim.Length = 0 Then
            btnPrimShow.Enabled = False
        Else
            btnPrimShow.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Combo positions map directly to DS_FIO rows. The phone box is cleared first, so a row with a
    ''' null TEL leaves it empty.
    ''' </summary>
    Private Sub cmbFIO_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFIO.SelectedIndexChanged
        tbTELEFON.Text = ""
        Dim pos As Integer
        pos = cmbFIO.SelectedIndex
        If pos >= 0 Then
            If Not IsDBNull(DS_FIO.Tables(0).Rows(pos).Item("TEL")) Then
                tbTELEFON.Text = DS_FIO.Tables(0).Rows(pos).Item("TEL").ToString.Trim()
            End If
        End If
    End Sub


    Private Sub btnTuner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTuner.Click
        Dim frmTuner As New FrmGTD_ES_Tuner

        frmTuner.ShowDialog()
    End Sub

    ''' <summary>
    ''' Works the same way as chkNewDirectory for the target folder of moved messages. It pre-fills
    ''' today's date when the box is empty and clears it when unchecked.
    ''' </summary>
    Private Sub chkMoveES_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMoveES.CheckedChanged
        tbNewDirectoryForES.Enabled = chkMoveES.Checked
        If chkMoveES.Checked And tbNewDirectoryForES.Text.Trim.Length = 0 Then
            tbNewDirectoryForES.Text = Format(Date.Now, "dd.MM.yyyy")
        End If
        If Not chkMoveES.Checked Then
            tbNewDirectoryForES.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Each edit of the folder-name boxes passes the textbox to FiltrFileName.
    ''' </summary>
    Private Sub tbNewDirectory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNewDirectory.TextChanged
        FiltrFileName(tbNewDirectory)
    End Sub

    Private Sub tbNewDirectoryForES_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNewDirectoryForES.TextChanged
        FiltrFileName(tbNewDirectoryForES)
    End Sub
End Class
