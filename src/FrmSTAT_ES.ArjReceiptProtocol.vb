' Builds an XML receipt rejecting a selected ESSF archive file, registers it in the database, and
' also handles the form's load protocol and its buttons, checkboxes and folder pickers.
' MakeXML_KVIT_ARJ runs in a fixed order: it writes the receipt file, inserts the archive record
' through STAT_ARJ_FTS_INSERT to get its ID, reads the file back as bytes, and stores those bytes
' through STAT_ARJ_FTS_UPDATE under that ID. Every database step closes the shared gConString in
' its Finally block. The protocol routines share the form-level fsw, sw and strProtokolFileName:
' StartWriteProtokol opens them, the Write helpers append to sw, CloseProtokol closes them, and
' OpenProtokol shows the file.
Imports BCCAS
Imports System.Data.Common
Imports System.IO
Imports System.XML
Imports System.Text
Imports System.Data.SqlClient
Partial Public Class FrmSTAT_ES
    Inherits System.Windows.Forms.Form

#Region " Объявление круделей формы."

#End Region

#Region "Формирование квитанции краткой ARJ"
    ''' <summary>
    ''' Returns True only when file creation, the insert and the update all succeed; any failure
    ''' shows a message and leaves the result False. cmbErrorARJ.SelectedIndex must be at least 1,
    ''' because index 0 maps to arARJError(-1). The archive base name must be at least 14 characters
    ''' long for Substring(10, 4).
    ''' </summary>
    Public Function MakeXML_KVIT_ARJ(ByVal sFullPathToKVIT As String) As Boolean

        Dim FullFileNamekvit As String = ""
        ' The name without extension feeds the receipt name and the REGN/FIL substrings;
        ' ARJ_File_Out keeps the extension for the ARJ_BNK tag and the @ARJ_BNK parameter.
        Dim ARJ_File As String = Path.GetFileNameWithoutExtension(tbARJName.Text.Trim())
        Dim ARJ_File_Out As String = Path.GetFileName(tbARJName.Text.Trim())
        Dim DateKvit As Date = Now
        Dim STAT_ARJ_FTS_ID As String = ""
        Dim fiARJ_BNK As FileInfo = New FileInfo(tbARJName.Text.Trim())
        Dim DateSendARJ As String = ""
        Dim TimeSendARJ As String = ""
        Dim sDATE_CoderFLK As String = ""
        ' Only the first character, "1", is used as the REZ_ARJ_BNK result code in both the XML
        ' and the database.
        Dim MSG_TEXT As String = "1 – архивный файл электронных сообщений не принят"

        Dim sbXML2DB As StringBuilder = New StringBuilder

        MakeXML_KVIT_ARJ = False

        ' For example, sFullPathToKVIT "C:\K" and archive "D:\in\ESSF_1234_0001.ARJ" give
        ' "C:\K\ERESSF_1234_0001.xml".
        FullFileNamekvit = sFullPathToKVIT.Trim() & "\" & "ER" & ARJ_File.Trim() & ".xml"

        ' Any old receipt with the same name is removed first; a failed delete is ignored because
        ' FileMode.Create below overwrites anyway.
        Try
            Kill(FullFileNamekvit)
        Catch ex As Exception

        End Try
        ' This local fsw hides the form-level fsw used by the protocol routines, so the receipt
        ' never touches the protocol stream.
        Dim fsw As FileStream
        Try
            fsw = New FileStream(FullFileNamekvit, FileMode.Create, FileAccess.Write)
        Catch ex As Exception
            MsgBox("Ошибка при создании файла :" & vbNewLine _
                                      & FullFileNamekvit & vbNewLine _
                                      & ex.ToString, MsgBoxStyle.Exclamation, Text)
            Exit Function
        End Try

        Try


            ' The declared windows-1251 encoding matches code page 1251 given to the StreamWriter
            ' at the write step, so the header agrees with the bytes.
            sbXML2DB.Append("<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "windows-1251" & Chr(34) & "?>" & vbNewLine)
            sbXML2DB.Append("<KVIT_ARJ_BNK>" & vbNewLine)
            ' REGN and FIL are cut from fixed positions of the base name: for "ESSF_1234_0001",
            ' index 5 gives "1234" and index 10 gives "0001".
            sbXML2DB.Append("<ARJ_REGN_B>" & ARJ_File.Trim.Substring(5, 4) & "</ARJ_REGN_B>" & vbNewLine)
            sbXML2DB.Append("<ARJ_FIL_B>" & ARJ_File.Trim.Substring(10, 4) & "</ARJ_FIL_B>" & vbNewLine)
            sbXML2DB.Append("<ARJ_BNK>" & ARJ_File_Out.Trim & "</ARJ_BNK>" & vbNewLine)
            sbXML2DB.Append("<SIZE_ARJ_BNK>" & fiARJ_BNK.Length.ToString & "</SIZE_ARJ_BNK>" & vbNewLine)
            ' The file date comes from CreationTime when its year is 2011 or later, otherwise from
            ' LastWriteTime. The same test repeats for the time, so DATE and TIME always come from
            ' one timestamp.
            If Year(fiARJ_BNK.CreationTime) >= 2011 Then
                sDATE_CoderFLK = ChangeSepDate(Format(fiARJ_BNK.CreationTime, "dd.MM.yyyy"))
            Else
                sDATE_CoderFLK = ChangeSepDate(Format(fiARJ_BNK.LastWriteTime, "dd.MM.yyyy"))
            End If

            sbXML2DB.Append("<DATE_ARJ_BNK>" & sDATE_CoderFLK & "</DATE_ARJ_BNK>" & vbNewLine)
            If Year(fiARJ_BNK.CreationTime) >= 2011 Then
                TimeSendARJ = Format(fiARJ_BNK.CreationTime, "HH:mm:ss")
            Else
                TimeSendARJ = Format(fiARJ_BNK.LastWriteTime, "HH:mm:ss")
            End If
            sbXML2DB.Append("<TIME_ARJ_BNK>" & TimeSendARJ & "</TIME_ARJ_BNK>" & vbNewLine)
            sbXML2DB.Append("<REZ_ARJ_BNK>" & MSG_TEXT.Substring(0, 1) & "</REZ_ARJ_BNK>" & vbNewLine)
            ' The code and name of the error chosen in cmbErrorARJ are taken from arARJError
            ' shifted by one, matching the combo's first entry having no error record.
            sbXML2DB.Append("<KOD_ERR>" & arARJError(cmbErrorARJ.SelectedIndex - 1).KOD & "</KOD_ERR>" & vbNewLine)
            sbXML2DB.Append("<NAM_ERR>" & arARJError(cmbErrorARJ.SelectedIndex - 1).NAME & "</NAM_ERR>" & vbNewLine)
            sbXML2DB.Append("<DATE_KVIT>" & ChangeSepDate(Format(DateKvit, "dd.MM.yyyy")) & "</DATE_KVIT>" & vbNewLine)
            sbXML2DB.Append("<TIME_KVIT>" & Format(DateKvit, "HH:mm:ss") & "</TIME_KVIT>" & vbNewLine)
            sbXML2DB.Append("<OPER>" & cmbFIO.Text.Trim & "</OPER>" & vbNewLine)
            sbXML2DB.Append("<TEL_OPER>" & tbTELEFON.Text.Trim & "</TEL_OPER>" & vbNewLine)
            sbXML2DB.Append("</KVIT_ARJ_BNK>" & vbNewLine)
            ' Closing wr flushes the whole buffered XML into fsw; nothing reaches the disk before
            ' this point.
            Dim wr As StreamWriter = New StreamWriter(fsw, Encoding.GetEncoding(1251))
            wr.Write(sbXML2DB.ToString)
            wr.Close()
            fsw.Close()
            ' The receipt's creation time is set to DateKvit, so the file timestamp equals
            ' DATE_KVIT/TIME_KVIT written inside it.
            File.SetCreationTime(FullFileNamekvit, DateKvit)
        Catch ex As Exception
            ' On any build or write failure the partly written file is closed and deleted, so no
            ' incomplete receipt is left behind; errors from this cleanup are ignored.
            Try
                fsw.Close()
                Kill(FullFileNamekvit)
            Catch ex1 As Exception

            End Try
            MsgBox("Ошибка при формировании квитанции о непринятии архивного файла." & vbNewLine _
                                      & ex.ToString, MsgBoxStyle.Exclamation, Text)
            Exit Function
        End Try

        Dim ds As DataSet = New DataSet

        Try

            ' Combines the archive date and time chosen above, e.g. the formatted date plus "
            ' 14:05:00". It goes into the SQL text through FormatDateForSQL3 instead of a
            ' parameter.
            DateSendARJ = sDATE_CoderFLK & " " & TimeSendARJ
            ' STAT_ARJ_FTS_ID and RC are passed as 0; the procedure's answer is read from the
            ' first row of the first result set, not from output parameters.
            Dim sd As SqlDataAdapter = New SqlDataAdapter("EXECUTE STAT_ARJ_FTS_INSERT @BANK_ID          = @BANK_ID" _
                                                        & ", @ARJ_BNK          = @ARJ_BNK" _
                                                        & ",  @ARJ_REGN_B       = @ARJ_REGN_B" _
                                                        & ",  @ARJ_FIL_B        = @ARJ_FIL_B" _
                                                        & ",  @SIZE_ARJ_BNK     = @SIZE_ARJ_BNK" _
                                                        & ",  @DATE_ARJ_BNK     = " & FormatDateForSQL3(DateSendARJ) _
                                                        & ",  @REZ_ARJ_BNK      = @REZ_ARJ_BNK" _
                                                        & ",  @KOD_ERR          = @KOD_ERR" _
                                                        & ",  @NAME_ERR         = @NAME_ERR" _
                                                        & ",  @OPER             = @OPER" _
                                                        & ",  @TEL_OPER         = @TEL_OPER" _
                                                        & ",  @UID              = @UID" _
                                                        & ",  @STAT_ARJ_FTS_ID   = 0, @RC               = 0" _
                                                        , gConString)
            sd.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            sd.SelectCommand.Parameters.AddWithValue("@ARJ_BNK", ARJ_File_Out.Trim)
            sd.SelectCommand.Parameters.AddWithValue("@ARJ_REGN_B", ARJ_File.Trim.Substring(5, 4))
            sd.SelectCommand.Parameters.AddWithValue("@ARJ_FIL_B", ARJ_File.Trim.Substring(10, 4))
            sd.SelectCommand.Parameters.AddWithValue("@SIZE_ARJ_BNK", fiARJ_BNK.Length)
            sd.SelectCommand.Parameters.AddWithValue("@REZ_ARJ_BNK", MSG_TEXT.Substring(0, 1))
            sd.SelectCommand.Parameters.AddWithValue("@KOD_ERR", Convert.ToInt16(arARJError(cmbErrorARJ.SelectedIndex - 1).KOD))
            sd.SelectCommand.Parameters.AddWithValue("@NAME_ERR", arARJError(cmbErrorARJ.SelectedIndex - 1).NAME & "")
            sd.SelectCommand.Parameters.AddWithValue("@OPER", cmbFIO.Text.Trim)
            sd.SelectCommand.Parameters.AddWithValue("@TEL_OPER", tbTELEFON.Text.Trim)
            sd.SelectCommand.Parameters.AddWithValue("@UID", Current.User.UID)

            sd.SelectCommand.CommandTimeout = gCommandTimeout
            sd.Fill(ds)
            ' RC 0 yields the new STAT_ARJ_FTS_ID needed by the update step; RC 10 stops with an
            ' error before the receipt is stored.
            Dim retval As Integer = ds.Tables(0).Rows(0).Item("RC")
            Select Case retval
                Case 0
                    STAT_ARJ_FTS_ID = ds.Tables(0).Rows(0).Item("STAT_ARJ_FTS_ID")
                Case 10
                    MsgError("Ошибка при добавлении/коррекции сведений об архивном файле " & ARJ_File_Out.Trim, Text)
                    Exit Function
            End Select
        Catch ex As Exception
            MsgError("Ошибка при добавлении/коррекции сведений об архивном файле " & ARJ_File_Out.Trim & vbNewLine & ex.ToString, Text)
            Exit Function
        Finally
            ' Leaves gConString closed, whatever happened, so the explicit Open before the update
            ' step starts from a known state.
            gConString.Close()
        End Try
        ' зачитывание файла с квитанцией
        Dim ar() As Byte
        ReDim ar(0)
        ' The receipt was just written, so the file exists and its length sizes the byte array
        ' exactly.
        Dim frFULL_K As FileStream = New FileStream(FullFileNamekvit, FileMode.OpenOrCreate, FileAccess.Read)
        ReDim ar(frFULL_K.Length - 1)
        Try
            ' A single Read loads the whole file into ar; an IOException aborts with False and the
            ' stream is still closed in Finally.
            frFULL_K.Read(ar, 0, frFULL_K.Length)
        Catch ex As IOException
            ar = Nothing
            MsgBox("Ошибка при чтении файла с квитанцией:" & vbNewLine _
                                                 & FullFileNamekvit.Trim & vbNewLine _
                                                 & ex.Message & vbNewLine _
                                                 & ex.Source.ToString, MsgBoxStyle.Exclamation, "Чтение файла с квитанцией.")
            Exit Function
        Finally
            frFULL_K.Close()
        End Try

        Try
            ' SqlCommand needs an open connection, unlike SqlDataAdapter.Fill, which opens and
            ' closes it by itself.
            gConString.Open()
            Dim cmd As SqlCommand = New SqlCommand
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "STAT_ARJ_FTS_UPDATE"
            cmd.Connection = gConString
            ' @RC is an output parameter; its value is read back after ExecuteNonQuery to decide
            ' success.
            cmd.Parameters.Add(New SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))
            cmd.Parameters.Add(New SqlParameter("@BANK_ID", gBANK_ID))
            cmd.Parameters.Add(New SqlParameter("@STAT_ARJ_FTS_ID", STAT_ARJ_FTS_ID))
            cmd.Parameters.Add(New SqlParameter("@KVIT_FILEPATH", FullFileNamekvit))
            cmd.Parameters.Add(New SqlParameter("@KVIT_FILENAME", Path.GetFileName(FullFileNamekvit)))
            ' The receipt content is sent as a byte array, next to its full path and file name.
            cmd.Parameters.Add(New SqlParameter("@KVIT", ar))

            cmd.ExecuteNonQuery()
            Dim retval As Integer = cmd.Parameters("@RC").Value
            ' RC 0 is success; RC 10 reports the save error and returns False.
            Select Case retval
                Case 0
                Case 10
                    MsgBox("Ошибка при сохранении квитанции " & FullFileNamekvit, MsgBoxStyle.Exclamation, Text)
                    Exit Function
            End Select

        Catch ex As Exception
            MsgBox("Ошибка при коррекции информации в таблице STAT_ARJ_FTS." & vbNewLine _
                 & ex.ToString, MsgBoxStyle.Exclamation, Text)
            Exit Function
        Finally
            gConString.Close()
        End Try

        ' Reached only after the file, the insert and the update have all succeeded.
        MakeXML_KVIT_ARJ = True

    End Function
#End Region

    ''' <summary>
    ''' Opens the selected grid file in the viewer, first making sure essf_bnk.xsl sits in the same
    ''' folder, presumably for the viewer's XML rendering.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim FullFileName As String = ""
        ' A row with an empty FileName cell does nothing.
        If GridDoc.CurrentRow.Cells("FileName").FormattedValue.ToString.Trim.Length <= 0 Then
            Exit Sub
        End If
        FullFileName = tbPathToEM.Text.Trim & "\" & GridDoc.CurrentRow.Cells("FileName").FormattedValue.ToString.Trim
        If Not File.Exists(FullFileName) Then
            Beep()
            MsgBox("Не найден файл " & FullFileName, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        ' Проверяем наличие файла XSL
        Dim NameXSL As String = "essf_bnk.xsl"
        Dim FullPathXSL As String = Path.GetDirectoryName(FullFileName)
        ' A trailing backslash is added when the folder lacks one, so folder and XSL name join
        ' into a valid path.
        If Microsoft.VisualBasic.Mid(FullPathXSL, Len(FullPathXSL), 1) <> "\" Then
            FullPathXSL = FullPathXSL + "\"
        End If

        ' When the XSL is missing beside the file, it is copied from gAppBCCASPath. If it is
        ' missing there too, the view is cancelled.
        If Not File.Exists(FullPathXSL + NameXSL) Then
            Dim NameXSLAll As String = ""
            ' gAppBCCASPath may or may not end with a backslash; both forms give the same full
            ' name.
            If Microsoft.VisualBasic.Mid(Trim(gAppBCCASPath), Len(Trim(gAppBCCASPath)), 1) = "\" Then
                NameXSLAll = gAppBCCASPath + NameXSL
            Else
                NameXSLAll = gAppBCCASPath + "\" + NameXSL
            End If

            If Not File.Exists(NameXSLAll) Then
                Beep()
                MsgBox("Не найден файл " & NameXSLAll, MsgBoxStyle.Information, Me.Text)
                Exit Sub
            Else
                FileCopy(NameXSLAll, FullPathXSL + NameXSL)
            End If
        End If

        ' Вот здесь начинаем смотреть XML
        Try
            ' Viewer errors are caught and shown, so a bad file does not close the form.
            ShowByViewerFromReestr(FullFileName, Me.Handle, False)
        Catch objEx As Exception
            MsgError("Ошибка при просмотре файла " & FullFileName & vbNewLine & objEx.ToString, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Returns 0 when the PS is found and not closed by a listed code, 29 when no row is found or
    ''' the query fails, and 30 when O_CLOSE holds a listed code. pRESIDENT_ID and pPS_ID are set
    ''' only when a row is found, and only from the first row.
    ''' </summary>
    Function PSExistAndOpen(ByVal N_PS As String, ByRef pRESIDENT_ID As Integer, ByRef pPS_ID As Integer) As Integer
        Dim ds As DataSet = New DataSet
        PSExistAndOpen = 0
        Try
            ' gBANK_ID goes into the SQL text as a number; N_PS is passed as a parameter.
            Dim sd As SqlDataAdapter = New SqlDataAdapter("EXECUTE PS_SELECT_BY_N_PS  @BANK_ID     = " & gBANK_ID.ToString _
                                                        & ", @N_PS        = @N_PS" _
                                                        & ", @BY_N_PS_DR  = '*'" _
                                                        , gConString)
            ' A Nothing N_PS is sent as an empty string.
            sd.SelectCommand.Parameters.AddWithValue("@N_PS", If(N_PS, ""))

            sd.SelectCommand.CommandTimeout = gCommandTimeout
            sd.Fill(ds)
            If ds.Tables(0).Rows.Count <= 0 Then
                PSExistAndOpen = 29
            Else
                pRESIDENT_ID = ds.Tables(0).Rows(0).Item("RESIDENT_ID")
                pPS_ID = ds.Tables(0).Rows(0).Item("PS_ID")
                ' A NULL O_CLOSE, or any value not in the list, leaves the result 0, meaning the
                ' PS is open.
                If Not IsDBNull(ds.Tables(0).Rows(0).Item("O_CLOSE")) Then
                    If ds.Tables(0).Rows(0).Item("O_CLOSE").ToString.Trim() = "7.1.1" Or _
                        ds.Tables(0).Rows(0).Item("O_CLOSE").ToString.Trim() = "7.1.3" Or _
                        ds.Tables(0).Rows(0).Item("O_CLOSE").ToString.Trim() = "3.18.1" Or _
                        ds.Tables(0).Rows(0).Item("O_CLOSE").ToString.Trim() = "15.1" Or _
                        ds.Tables(0).Rows(0).Item("O_CLOSE").ToString.Trim() = "3671-У" Or _
                        ds.Tables(0).Rows(0).Item("O_CLOSE").ToString.Trim() = "6.1.1" Or _
                        ds.Tables(0).Rows(0).Item("O_CLOSE").ToString.Trim() = "6.1.3" Or _
                        ds.Tables(0).Rows(0).Item("O_CLOSE").ToString.Trim() = "6.1.4" Or _
                        ds.Tables(0).Rows(0).Item("O_CLOSE").ToString.Trim() = "13.1" _
                        Then
                        PSExistAndOpen = 30
                    End If
                End If
            End If
        Catch e As Exception
            MsgError("Ошибка чтения информации из таблицы PS." & vbNewLine & e.ToString, "Сообщение об ошибке")
            PSExistAndOpen = 29
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Accepts only 7-character month-year strings with "/" or "." as the literal separator, e.g.
    ''' "03/2015" or "03.2015"; "3/2015" fails the length test. On success dateValue is the first
    ''' day of that month, with a year of 1900 or later.
    ''' </summary>
    Public Function IsCorrectMonthAndYear(ByVal xmlDate As String, ByRef dateValue As DateTime) As Boolean
        Return xmlDate.Length = 7 AndAlso _
            (DateTime.TryParseExact(xmlDate, "MM'/'yyyy", _
                New System.Globalization.CultureInfo("en-US"), _
                Globalization.DateTimeStyles.None, dateValue) OrElse _
            DateTime.TryParseExact(xmlDate, "MM'.'yyyy", _
                New System.Globalization.CultureInfo("en-US"), _
                Globalization.DateTimeStyles.None, dateValue)) AndAlso _
            dateValue.Year >= 1900
    End Function

    ''' <summary>
    ''' Accepts exactly the 19-character form "dd/MM/yyyy HH:mm:ss", e.g. "25/03/2015 14:05:00",
    ''' parsed with the invariant culture; the year must be 1900 or later.
    ''' </summary>
    Public Function GetXmlDateaAndTime(ByVal xmlDate As String, ByRef dateValue As DateTime) As Boolean
        Return xmlDate.Length = 19 AndAlso _
               DateTime.TryParseExact(xmlDate, "dd'/'MM'/'yyyy HH':'mm':'ss", _
                    Globalization.CultureInfo.InvariantCulture, _
                    Globalization.DateTimeStyles.None, dateValue) AndAlso _
                dateValue.Year >= 1900
    End Function

#Region "Ведение протокола"
    ''' <summary>
    ''' Opens a new protocol file and writes its header. Must run before any Write helper, and
    ''' CloseProtokol must follow to close the file. Errors are shown but not rethrown, so callers
    ''' keep going.
    ''' </summary>
    Private Sub StartWriteProtokol()
        Try
            If Not Directory.Exists(gPathProtokol.Trim) Then Directory.CreateDirectory(gPathProtokol.Trim)

            ' The timestamped name, e.g. "20150325_140500_ESSF_Load.txt", keeps each run's
            ' protocol separate.
            strProtokolFileName = gPathProtokol.Trim & "\" & Format(Now, "yyyyMMdd_HHmmss") & "_ESSF_Load.txt"
            fsw = New FileStream(strProtokolFileName, FileMode.Create, FileAccess.Write)
            ' Encoding.Default writes the protocol in the system's ANSI code page.
            sw = New StreamWriter(fsw, Encoding.Default)

            WriteRow(strProtokolFileName)
            WriteLine()

            WriteRow(gASVKB_FullName)
            WriteEnter()
            WriteRow("Протокол приёма электронных сообщений (ЭС) из ФТС России, содержащих информацию о статистических формах.")
            WriteEnter()
            WriteLine()
            WriteRow("Дата и время приёма   : " & Format(Now, "dd.MM.yyyy HH:mm:ss"))
            WriteRow("Путь к ЭС             : " & tbPathToEM.Text.Trim)
            WriteEnter()

        Catch ex As Exception
            MsgError("Ошибка при подготовке протокола приёма: " & ex.Message.ToString, "Сообщение об ошибке")
        End Try
    End Sub
    ''' <summary>
    ''' All Write helpers write to sw as opened by StartWriteProtokol and add no error handling of
    ''' their own.
    ''' </summary>
    Private Sub WriteString(ByVal str As String)
        sw.Write(str)
    End Sub

    Private Sub WriteRow(ByVal str As String)
        sw.Write(str & vbNewLine)
    End Sub
    Private Sub WriteLine()
        sw.Write("------------------------------------------------------------------------------------" + vbNewLine)
    End Sub
    Private Sub WriteEnter()
        sw.Write(vbNewLine)
    End Sub
    Private Sub WriteEnter2()
        sw.Write(vbNewLine & vbNewLine)
    End Sub
    Private Sub WriteTab()
        sw.Write(vbTab)
    End Sub

    ''' <summary>
    ''' Writes the message on one line and the exception text on the next, indented by a tab.
    ''' </summary>
    Private Sub WriteError(ByVal str As String, ByVal ex As String)
        WriteRow(str)
        WriteTab()
        WriteRow(ex)
    End Sub

    ''' <summary>
    ''' Writes nothing when intALL is 0; the transfer-error line appears only when ErrAddPD is
    ''' greater than 0.
    ''' </summary>
    Private Sub WriteSchet(ByVal intALL As Integer, ByVal intOK As Integer, ByVal intBAD As Integer, ByVal ErrAddPD As Integer)
        If intALL > 0 Then
            WriteEnter2()
            WriteRow("Всего обработано ЭС    - " & intALL.ToString)
            WriteRow("из них:")
            WriteRow("загружено без ошибок      - " & intOK.ToString)
            WriteRow("не загружено из-за ошибок  - " & intBAD.ToString)
            If ErrAddPD > 0 Then
                WriteRow("с ошибкой в процессе переноса в ВБК информации о статистической форме  - " _
                         & ErrAddPD.ToString)
            End If
            WriteRow("")
        End If

    End Sub

    ''' <summary>
    ''' Writes the end time and closes both streams; exceptions are swallowed so closing never
    ''' interrupts the caller.
    ''' </summary>
    Private Sub CloseProtokol()
        Try
            WriteRow("Конец приёма : " & Format(Now, "dd.MM.yyyy HH:mm:ss"))
            WriteLine()
            sw.Close()
            fsw.Close()
        Catch ex As Exception
        End Try
    End Sub

#End Region

    Private Sub btnProt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProt.Click
        OpenProtokol()
    End Sub

    ''' <summary>
    ''' Uses strProtokolFileName from the last StartWriteProtokol; a missing file is reported
    ''' instead of starting Notepad.
    ''' </summary>
    Private Sub OpenProtokol()
        If Not File.Exists(strProtokolFileName.Trim) Then
            MsgError("Не найден файл протокола: " & vbNewLine _
                           & strProtokolFileName.Trim.ToString, "Сообщение об ошибке")
            Exit Sub
        End If
        Try
            ' Wait is False, so Notepad opens without blocking the form and the -1 timeout has no
            ' effect.
            Shell("notepad.exe " & strProtokolFileName, AppWinStyle.NormalNoFocus, False, -1)
        Catch e As Exception
            MsgError("Ошибка при открытии файла: " & strProtokolFileName & vbNewLine & e.Message.ToString, "Сообщение об ошибке")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enabling the option fills an empty folder name with today's date as dd.MM.yyyy; disabling it
    ''' clears the name.
    ''' </summary>
    Private Sub chkNewDirectory_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNewDirectory.CheckedChanged
        tbNewDirectory.Enabled = chkNewDirectory.Checked
        If chkNewDirectory.Checked And tbNewDirectory.Text.Trim.Length = 0 Then tbNewDirectory.Text = Format(Date.Now, "dd.MM.yyyy")
        If chkNewDirectory.Checked = False Then tbNewDirectory.Text = ""
    End Sub

    ''' <summary>
    ''' Starts the dialog in the saved folder with any trailing backslash removed; Dir returns a
    ''' non-empty name only when that folder exists.
    ''' </summary>
    Private Sub BtnFolderBrowserEM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowserEM.Click
        Dim sPath As String = gPathFromFTS_347PP_EM.Trim
        If sPath.Length > 0 Then
            If sPath.Substring(sPath.Length - 1, 1) = "\" Then
                sPath = sPath.Substring(0, sPath.Length - 1)
            End If
            Try
                If Dir(sPath, FileAttribute.Directory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = sPath
                End If
            Catch ex As Exception

            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
                tbPathToEM.Text = FolderBrowserDialog1.SelectedPath
                ' The chosen path is saved through SetPath only when Dir confirms it exists. The
                ' global path is updated and the grid refilled in either case.
                If Dir(tbPathToEM.Text, FileAttribute.Directory).Trim.Length <> 0 Then SetPath(False, "PathFromFTS_347PP_EM", tbPathToEM.Text.Trim)
                gPathFromFTS_347PP_EM = tbPathToEM.Text.Trim
                FillGrid(tbPathToEM.Text)
            End If
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    Private Sub BtnFileBrowserARJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFileBrowserARJ.Click
        OpenFileDialog1.Title = "Выбор архивного файла ЭС"
        ' The filter shows only ESSF_*ARJ files, the names MakeXML_KVIT_ARJ expects to slice.
        OpenFileDialog1.Filter = "Архивный файл (ESSF_*.ARJ)|ESSF_*ARJ"
        OpenFileDialog1.InitialDirectory = gPathFromFTS_347PP_ARJ_EM & "\"

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbARJName.Text = OpenFileDialog1.FileName
        End If
        OpenFileDialog1.Dispose()
    End Sub

    Private Sub btnPrimShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrimShow.Click
        Dim frm As FrmShow = New FrmShow(cmbErrorARJ.Text, Me.Name, "")
        frm.ShowDialog()
    End Sub

    Private Sub cmbErrorARJ_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbErrorARJ.SelectedIndexChanged
        ' The note button is enabled only while an error text is selected.
        If cmbErrorARJ.Text.Trim.Length = 0 Then btnPrimShow.Enabled = False Else btnPrimShow.Enabled = True
    End Sub

    ''' <summary>
    ''' The phone comes from the DS_FIO row at the same index, so the combo items must match
    ''' DS_FIO.Tables(0) row for row; a NULL TEL leaves the box empty.
    ''' </summary>
    Private Sub cmbFIO_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFIO.SelectedIndexChanged
        tbTELEFON.Text = ""
        Dim iTek = cmbFIO.SelectedIndex
        If iTek >= 0 Then
            If Not IsDBNull(DS_FIO.Tables(0).Rows(iTek).Item("TEL")) Then tbTELEFON.Text = DS_FIO.Tables(0).Rows(iTek).Item("TEL").ToString.Trim
        End If
    End Sub

    Private Sub btnTuner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTuner.Click
    End Sub

    Private Sub chkMoveES_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMoveES.CheckedChanged
        tbNewDirectoryForES.Enabled = chkMoveES.Checked
        ' Same rule as chkNewDirectory: today's date when enabled and empty, cleared when
        ' disabled.
        If chkMoveES.Checked And tbNewDirectoryForES.Text.Trim.Length = 0 Then tbNewDirectoryForES.Text = Format(Date.Now, "dd.MM.yyyy")
        If chkMoveES.Checked = False Then tbNewDirectoryForES.Text = ""
    End Sub

    ''' <summary>
    ''' Every text change passes the box to FiltrFileName.
    ''' </summary>
    Private Sub tbNewDirectory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNewDirectory.TextChanged
        FiltrFileName(tbNewDirectory)
    End Sub

    Private Sub tbNewDirectoryForES_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNewDirectoryForES.TextChanged
        FiltrFileName(tbNewDirectoryForES)
    End Sub

End Class
