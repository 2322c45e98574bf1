' Supports exporting and viewing electronic copies of documents recorded in the GRAFIC_FILES
' table. Read_GRAFIC_FILES_by_EC4512U and GRAFIC_FILES_SET_EC4512U look up a file row by its
' EC4512U value and write that value onto a row. SaveGraficFileToDisk and ViewGraficFile both
' fetch a row through GRAFIC_FILES_SELECT_BY_ID and branch on TYPE_SAVE: 1 is a disk path in PATH,
' 2 is bytes in PIC named by NAME_FILE, and 3 is a URL in PATH. The save routine writes a copy to
' a chosen or temporary folder and returns its path, and the view routine hands the document to
' ShowByViewerFromReestr. MakeECFileName, DefCurrentDecade, RemoveInvalidFileNameSymbols and
' MakePRIM_VBK are helpers that build names, periods and remark text from strings and gBaseDate.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Net

Partial Module VK

#Region "Выгрузка электронной копии документа"

    ''' <summary>
    ''' Returns FILES_ID from the first row that GRAFIC_FILES_SELECT_BY_EC4512U yields for gBANK_ID
    ''' plus the given resident, PS_ID and EC4512U. The result is 0 when there are no rows, when
    ''' FILES_ID is NULL or when anything fails, so callers cannot tell these cases apart from the
    ''' value alone. On failure MsgError has already shown the error.
    ''' </summary>
    Public Function Read_GRAFIC_FILES_by_EC4512U(ByVal RESIDENT_ID As String, ByVal PS_ID As String, ByVal EC4512U As String) As Long

        Dim dsT As New DataSet ' Создаем новый "пустой" dataset
        Dim sql_cmd As String

        Try
            ' The EXECUTE text binds each procedure parameter to a same-named SQL parameter, so
            ' the values travel as the parameters added below and are not pasted into the command
            ' text.
            sql_cmd = "EXECUTE GRAFIC_FILES_SELECT_BY_EC4512U" _
                             & "   @BANK_ID          = @BANK_ID" _
                             & ",  @RESIDENT_ID      = @RESIDENT_ID" _
                             & ",  @PS_ID            = @PS_ID" _
                             & ",  @EC4512U          = @EC4512U" ' Устанавливаем команду SQL

            Dim dad_task As New SqlDataAdapter(sql_cmd, gConString)
            dad_task.SelectCommand.CommandTimeout = gCommandTimeout
            dad_task.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            dad_task.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
            dad_task.SelectCommand.Parameters.AddWithValue("@PS_ID", PS_ID)
            dad_task.SelectCommand.Parameters.AddWithValue("@EC4512U", EC4512U)

            ' Fill opens and closes the connection itself and puts the procedure's first result
            ' set in Tables(0). Only its first row is read.
            dad_task.Fill(dsT)

            If dsT.Tables(0).Rows.Count > 0 Then ' Если таблицу удалось заполнить
                ' A row whose FILES_ID is NULL counts as not found, exactly like an empty result.
                If Convert.IsDBNull(dsT.Tables(0).Rows(0)("FILES_ID")) Then
                    Read_GRAFIC_FILES_by_EC4512U = 0
                Else
                    Read_GRAFIC_FILES_by_EC4512U = Convert.ToInt64(dsT.Tables(0).Rows(0)("FILES_ID"))
                End If
            Else
                Read_GRAFIC_FILES_by_EC4512U = 0
            End If
        Catch ex As Exception
            Read_GRAFIC_FILES_by_EC4512U = 0

            MsgError("Ошибка чтения информации из таблицы GRAFIC_FILES при определении FILES_ID." & vbNewLine & ex.ToString,
                        "Сообщение об ошибке")
            ' Exit Function leaves with the 0 set above, and the Finally block still runs first.
            Exit Function

        Finally
            gConString.Close()
        End Try

    End Function

    ''' <summary>
    ''' Writes the EC4512U value onto the GRAFIC_FILES row identified by the current bank,
    ''' resident_id and files_id. It returns True only when the command ran and the procedure
    ''' returned 0; otherwise it shows an error and returns False.
    ''' </summary>
    Public Function GRAFIC_FILES_SET_EC4512U(ByVal resident_id As Integer, ByVal files_id As Integer, ByVal EC4512U As String) As Boolean

        ' Помечаем файл документа как отправленный в ЕС "Региональный навигатор"

        Dim sql As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.GRAFIC_FILES_SET_EC4512U",
                                                                CommandType.StoredProcedure)

        With sql.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", resident_id)
            .AddWithValue("@FILES_ID", files_id)
            .AddWithValue("@EC4512U", EC4512U)
        End With

        ' Выполняем запрос на запись.

        Dim info As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(sql)
        ' Two failure kinds are told apart. In the first, the command itself did not run (Status
        ' not OK) and its error details are shown. In the second, the procedure ran but returned a
        ' nonzero code, which has no error object to pass on.
        If info.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при изменении информации о наименовании файла ЭКВТ.", info.Error, "")
            Return False
        ElseIf info.ReturnValue <> 0 Then
            BCCAS.Message.Error("Ошибка при изменении информации о наименовании файла ЭКВТ.", "")
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Builds a name from fixed character positions of sN_PS and gBankRegNumber, behind a DC
    ''' prefix, plus the caller's parts, all joined by underscores. sN_PS needs at least 22
    ''' characters and gBankRegNumber at least 9, or Substring throws ArgumentOutOfRangeException.
    ''' The characters at sN_PS positions 8, 13, 18 and 20 and at gBankRegNumber position 4 are
    ''' skipped as separators. Example: sN_PS "12345678/1234/5678/1/2", gBankRegNumber "1111/2222",
    ''' kkkk "0001", ggggmmdd "12121212", iiiiii "000001" and ext "pdf" give
    ''' "DC12345678_1234_5678_1_2_1111_2222_0001_12121212_000001.pdf".
    ''' </summary>
    Public Function MakeECFileName(ByVal sN_PS As String, _
                                   ByVal kkkk As String, _
                                   ByVal ggggmmdd As String, _
                                   ByVal iiiiii As String, _
                                   ByVal ext As String) As String
        Dim s As String

        s = "DC" _
                & sN_PS.Substring(0, 8) & "_" _
                & sN_PS.Substring(9, 4) & "_" _
                & sN_PS.Substring(14, 4) & "_" _
                & sN_PS.Substring(19, 1) & "_" _
                & sN_PS.Substring(21, 1) & "_" _
                & gBankRegNumber.Substring(0, 4) & "_" _
                & gBankRegNumber.Substring(5, 4) & "_" _
                & kkkk & "_" _
                & ggggmmdd & "_" _
                & iiiiii & "." _
                & ext
        MakeECFileName = s
    End Function

    ''' <summary>
    ''' Returns which ten-day period of the month gBaseDate falls in: days 1–10 give 1, days 11–20
    ''' give 2, and day 21 onward gives 3. The third period therefore spans 8 to 11 days depending
    ''' on the month. For example, day 15 gives 2 and day 31 gives 3.
    ''' </summary>
    Public Function DefCurrentDecade() As Integer

        Dim currentDay As Integer

        currentDay = gBaseDate.Day

        If currentDay >= 1 And currentDay <= 10 Then
            Return 1
        ElseIf currentDay >= 11 And currentDay <= 20 Then
            Return 2
        Else
            Return 3
        End If
    End Function

    ''' <summary>
    ''' Remove any character that is invalid for windows file names. This includes the following: \ / : * ? " < > | 
    ''' </summary>
    ''' <param name="sString">String that contains the invalid character's</param>
    Public Function RemoveInvalidFileNameSymbols(ByVal sString As String, _
                                             Optional ByVal sToReplace As String = "") As String
        ' An empty input comes back unchanged. A Nothing input would throw on Length, so callers
        ' must pass a string.
        If sString.Length = 0 Then Return sString
        ' The replacement is cleaned first so it cannot reintroduce invalid characters. That
        ' recursive call uses the default empty replacement, so the recursion goes only one level
        ' deep.
        If sToReplace.Length > 0 Then sToReplace = RemoveInvalidFileNameSymbols(sToReplace)

        ' Each character maps either to itself or to the whole replacement string, and SelectMany
        ' flattens the pieces, so the replacement may be several characters long or empty. For
        ' example, "a:b?c" with "_" gives "a_b_c", and with no replacement it gives "abc".
        Return New String( _
                sString.SelectMany(Function(c) CType(If(System.IO.Path.GetInvalidFileNameChars.Contains(c), sToReplace, c.ToString), IEnumerable(Of Char))).ToArray)

    End Function

    ''' <summary>
    ''' Saves a copy of grafic file (from database or from disk).
    ''' </summary>
    ''' <param name="bankID">Bank's ID.</param>
    ''' <param name="residentID">Entity's ID.</param>
    ''' <param name="filesID">File's ID.</param>
    ''' <param name="savePath">Path to save file to. If empty, use default temporary files folder.</param>
    ''' <param name="validExtensions">If specified, only files with listed extensions are valid.</param>
    ''' <returns>Path to the saved file copy. Empty string on error.</returns>
    Public Function SaveGraficFileToDisk(ByVal bankID As Integer, ByVal residentID As Integer, ByVal filesID As Integer,
                                         ByVal savePath As String, ByVal saveFileName As String,
                                         Optional ByVal validExtensions As String() = Nothing) As String
        ' The extension rule depends on saveFileName: if it already carries an extension, that
        ' extension must match the stored EXTENSION; otherwise the stored extension is appended.
        ' Every early exit below shows a warning or error under this caption and returns an empty
        ' string.
        Const caption As String = "Выгрузка электронной копии документа"

        ' 1. Получаем информацию о сохраненном файле из базы данных.

        Dim sql As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.GRAFIC_FILES_SELECT_BY_ID",
                                                               CommandType.StoredProcedure)

        sql.Parameters.AddWithValue("@BANK_ID", bankID)
        sql.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        sql.Parameters.AddWithValue("@FILES_ID", filesID)

        Dim info As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(sql)
        If info.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка чтения информации об электронной копии документа.", info.Error, caption)
            Return ""
        End If

        ' An empty result is reported separately from a failed query. From here on only the first
        ' row is used.
        If info.DT.Rows.Count = 0 Then
            BCCAS.Message.Error("Информация об электронной копии документа отсутствует в базе данных.", info.Error, caption)
            Return ""
        End If

        ' 2. Парсим полученные из базы данных значения.

        Dim saveFileNameExt = System.IO.Path.GetExtension(saveFileName).TrimStart("."c)
        ' TYPE_SAVE drives both Select blocks below: 1 copies the file at PATH, 2 writes the PIC
        ' bytes, and 3 downloads from the URL in PATH.
        Dim type_Save As Integer = CInt(info.DT.Rows(0)("TYPE_SAVE").ToString)
        Dim path As String = info.DT.Rows(0)("PATH").ToString
        Dim name_file As String = info.DT.Rows(0)("NAME_FILE").ToString
        Dim fileExtension As String = info.DT.Rows(0)("EXTENSION").ToString
        ' PIC stays Nothing for a database NULL, and case 2 treats that as a missing file.
        Dim pic As Byte() = If(Convert.IsDBNull(info.DT.Rows(0)("PIC")), Nothing, DirectCast(info.DT.Rows(0)("PIC"), Byte()))

        ' 3. Выполняем различные проверки в зависимости от значения type_Save.

        Select Case type_Save
            Case 1
                If path = "" Then
                    BCCAS.Message.Warning("В базе данных отсутствует путь к файлу документа.", caption)
                    Return ""
                Else
                    ' Existence is checked before any target is prepared, so a missing source
                    ' gives this warning rather than a copy error in step 6.
                    If Not File.Exists(path) Then
                        BCCAS.Message.Warning("Файл документа не найден по указанному пути:" & vbNewLine & path, caption)
                        Return ""
                    End If
                End If

            Case 2
                If name_file = "" Then
                    BCCAS.Message.Warning("В базе данных отсутствует наименование файла документа.", caption)
                    Return ""
                ElseIf pic Is Nothing Then
                    BCCAS.Message.Warning("Файл документа отсутствует в базе данных.", caption)
                    Return ""
                End If

            Case 3
                If path = "" Then
                    BCCAS.Message.Warning("В базе данных отсутствует url-ссылка на файл документа.", caption)
                    Return ""
                ElseIf path.Equals("about:blank", StringComparison.OrdinalIgnoreCase) _
                    Or path.Equals("http://", StringComparison.OrdinalIgnoreCase) _
                    Or path.Equals("https://", StringComparison.OrdinalIgnoreCase) Then
                    BCCAS.Message.Warning("В базе данных указана пустая url-ссылка на файл документа.", caption)
                    Return ""
                Else
                    ' Add protocol, if needed.
                    If Not Uri.TryCreate(path, UriKind.Absolute, Nothing) _
                        AndAlso (Not path.StartsWith("http://", StringComparison.OrdinalIgnoreCase) _
                        And Not path.StartsWith("https://", StringComparison.OrdinalIgnoreCase)) Then
                        path = "http://" & path
                    End If

                    ' This second parse decides: a value that still is not an absolute URI after
                    ' the prefix step is rejected.
                    If Not Uri.TryCreate(path, UriKind.Absolute, Nothing) Then
                        ' Incorrect OR temporary unavailable.
                        BCCAS.Message.Warning("В базе данных указана некорректная url-ссылка на файл документа:" & vbNewLine & path, caption)
                        Return ""
                    End If
                    ' Check OK.
                End If

            Case Else
                ' Any other TYPE_SAVE stops here, so step 6 only ever sees 1, 2 or 3.
                BCCAS.Message.Warning("Неизвестный способ хранения информации " & type_Save & " электронной копии документа" & vbNewLine & If(path = "", name_file, path), caption)
                Return ""
        End Select

        ' 4. Определяем тип и полное имя выгружаемого документа.

        Dim documentPath As String = If(path = "", name_file, path)

        ' Получаем тип документа.
        If String.IsNullOrWhiteSpace(fileExtension) Then
            ' The document type comes only from the EXTENSION column, never from PATH or
            ' NAME_FILE, so a blank value stops the export.
            BCCAS.Message.Warning("Не указан тип (расширение) документа" & vbNewLine & documentPath, caption)
            Return ""
        End If

        ' Проверяем допустимость типа документа.
        If validExtensions IsNot Nothing AndAlso Not validExtensions.Contains(fileExtension, StringComparer.OrdinalIgnoreCase) Then
            ' The allowed-list check ignores case, so a stored "PDF" passes a list containing
            ' "pdf". A validExtensions of Nothing allows any extension.
            BCCAS.Message.Warning("Тип (расширение) """ & fileExtension & """ документа" & vbNewLine & documentPath _
                            & vbNewLine & "не входит в список допустимых типов: " & String.Join(", ", validExtensions) & ".", caption)
            Return ""
        End If

        '№ 30016404 от 02.06.2021 Выгрузка документов (рыбы) по отчетным формам
        '-------------------------------------------
        If (saveFileNameExt = "") Then
            ' When saveFileName has no extension, the stored one is normalised. With a list, it
            ' takes the list's spelling, so stored "PDF" and list {"pdf"} give "pdf"; without a
            ' list, it is lowered.
            If (Not validExtensions Is Nothing) Then
                If (validExtensions.Contains(fileExtension, StringComparer.OrdinalIgnoreCase)) Then
                    fileExtension = validExtensions.First(Function(ext) ext.Equals(fileExtension, StringComparison.OrdinalIgnoreCase))
                End If
            Else
                fileExtension = fileExtension.ToLower()
            End If
        Else
            ' When saveFileName has an extension, it must equal the stored one ignoring case, so
            ' "report.PDF" matches a stored "pdf". The caller's spelling is kept because the name
            ' is not rebuilt in step 5.
            If ((Not saveFileNameExt.Equals(fileExtension, StringComparison.OrdinalIgnoreCase))) Then
                BCCAS.Message.Warning("Тип (расширение) """ & saveFileNameExt & """ документа" & vbNewLine & documentPath _
                                  & vbNewLine & "не соответствует типу в базе данных """ & fileExtension & """.", caption)

                Return ""
            End If
        End If
        '-------------------------------------------
        ' 5. Формируем полное имя выгружаемого файла.

        If saveFileNameExt = "" Then
            ' A blank name gets a new GUID as its base, giving a distinct name on each call, such
            ' as "<guid>.pdf". A name like "report" becomes "report.pdf".
            If String.IsNullOrWhiteSpace(saveFileName) Then
                saveFileName = Guid.NewGuid.ToString & "." & fileExtension
            Else
                saveFileName = saveFileName & "." & fileExtension
            End If
        End If

        Dim saveFullFileName As String

        ' A blank savePath puts the copy in the temporary folder through BCCAS.SpecialDirectory.
        ' Otherwise the name is combined with savePath, which is not checked here, so a missing
        ' folder shows up as a write error in step 6.
        If String.IsNullOrWhiteSpace(savePath) Then
            ' Выгружаем во временный каталог.

            saveFullFileName = BCCAS.SpecialDirectory.CreateTempFile(saveFileName)
            ' CreateTempFile signals failure with an empty string.
            If saveFullFileName = "" Then
                BCCAS.Message.Warning("Не удалось создать файл" & vbNewLine & saveFileName, caption)
                Return ""
            End If
        Else
            ' Выгружаем в заданный каталог.

            saveFullFileName = System.IO.Path.Combine(savePath, saveFileName)
        End If

        ' 6. Выгружаем документ в файл.

        Select Case type_Save
            Case 1
                ' Делаем копию файла.
                Try
                    ' The third argument lets the copy overwrite an existing file at the target.
                    File.Copy(path, saveFullFileName, True)

                Catch ex As Exception
                    BCCAS.Message.Error("Ошибка копирования документа" & vbNewLine & path & vbNewLine & "в файл" & vbNewLine & saveFullFileName, ex, caption)
                    Return ""
                End Try

            Case 2
                ' Делаем копию файла.
                Try
                    ' WriteAllBytes creates the target or overwrites it with the stored bytes.
                    File.WriteAllBytes(saveFullFileName, pic)

                Catch ex As Exception
                    BCCAS.Message.Error("Ошибка сохранения документа" & vbNewLine & name_file & vbNewLine & "в файл" & vbNewLine & saveFullFileName, ex, caption)
                    Return ""
                End Try

            Case 3

                ' download file from web
                Try
                    ' Create a new http web-request, supplying the address of a file on the internet.
                    Dim req As HttpWebRequest = System.Net.WebRequest.Create(path)

                    ' The request uses the current user's default credentials, goes through the
                    ' system default proxy and keeps cookies only for this request. The 60000 ms
                    ' timeout is 60 seconds, and the User-Agent string is the one exposed by
                    ' FrmGRAFIC_FILESD_NEW.
                    req.Credentials = CredentialCache.DefaultCredentials
                    req.UseDefaultCredentials = True
                    req.CookieContainer = New System.Net.CookieContainer()
                    req.Proxy = WebRequest.DefaultWebProxy
                    req.Method = "GET"
                    req.Timeout = 60000
                    req.UserAgent = FrmGRAFIC_FILESD_NEW.UserAgent

                    ' Get the response of the internet address
                    ' When the program hits this line, it waits for the file to be downloaded.
                    ' When this line is finished running, response contains the file, and all the information about the file.
                    Using resp As Net.HttpWebResponse = req.GetResponse()

                    Dim ms As System.IO.Stream

                    ' Get the reponse stream.
                    ' This isn't the stream that contains the data itself, this is a stream to get the data.
                    ms = resp.GetResponseStream

                    ' We're going to create a place to store the data being sent back in a minute.
                    Dim buffer As Byte() = New Byte(4096) {}

                    ' Reading the stream requires a byte array buffer to read into.
                    Dim bytesRead As Integer = ms.Read(buffer, 0, buffer.Length)
                    ' Collect the stream in memory as it arrives.
                    Dim memStream As MemoryStream = New MemoryStream

                    ' The whole body is collected in memory before anything is written. A network
                    ' failure during the read therefore reaches the outer Catch before this method
                    ' has written any bytes to saveFullFileName.
                    While bytesRead > 0
                        memStream.Write(buffer, 0, bytesRead)
                        bytesRead = ms.Read(buffer, 0, buffer.Length)
                    End While

                    ' Close the streams
                    ms.Close()
                    resp.Close()
                    ' Write errors get their own message here, so the outer Catch reports only
                    ' request and download failures.
                    Try
                        ' Save the downloaded data to the file.
                        File.WriteAllBytes(saveFullFileName, memStream.ToArray())

                    Catch ex As Exception
                        BCCAS.Message.Error("Ошибка сохранения документа" & vbNewLine & path & vbNewLine & "в файл" & vbNewLine & saveFullFileName, ex, caption)
                        Return ""
                    End Try
                    End Using

                Catch ex As Exception
                    BCCAS.Message.Error("Не удалось получить документ по url-ссылке" & vbNewLine & path, ex, caption)
                    Return ""

                End Try

            ' Other values were already rejected in step 3.
            Case Else
        End Select

        ' Callers detect failure by an empty string; on success they get the full path of the
        ' written copy.
        Return saveFullFileName

    End Function

    ''' <summary>
    ''' Shows grafic file (from database or from disk) with default program viewer.
    ''' </summary>
    ''' <param name="bankID">Bank's ID.</param>
    ''' <param name="residentID">Entity's ID.</param>
    ''' <param name="filesID">File's ID.</param>
    Public Sub ViewGraficFile(ByVal bankID As Integer, ByVal residentID As Integer, ByVal filesID As Integer)
        ' Reads the same row as SaveGraficFileToDisk but checks less: there is no extension check,
        ' and for a URL only an empty PATH is rejected. A type 1 file is opened where it lies,
        ' type 2 bytes go through a temporary file first, and a URL is handed straight to the
        ' viewer.
        Const caption As String = "Просмотр электронной копии документа"

        ' 1. Получаем информацию о сохраненном файле из базы данных.

        Dim sql As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.GRAFIC_FILES_SELECT_BY_ID",
                                                               CommandType.StoredProcedure)

        sql.Parameters.AddWithValue("@BANK_ID", bankID)
        sql.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        sql.Parameters.AddWithValue("@FILES_ID", filesID)

        Dim info As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(sql)
        If info.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка чтения информации об электронной копии документа.", info.Error, caption)
            Exit Sub
        End If

        If info.DT.Rows.Count = 0 Then
            BCCAS.Message.Error("Информация об электронной копии документа отсутствует в базе данных.", info.Error, caption)
            Exit Sub
        End If

        ' 2. Парсим полученные из базы данных значения.

        Dim type_Save As Integer = CInt(info.DT.Rows(0)("TYPE_SAVE").ToString)
        Dim path As String = info.DT.Rows(0)("PATH").ToString
        Dim name_file As String = info.DT.Rows(0)("NAME_FILE").ToString
        Dim pic As Byte() = If(Convert.IsDBNull(info.DT.Rows(0)("PIC")), Nothing, DirectCast(info.DT.Rows(0)("PIC"), Byte()))

        ' 3. В зависимости от значения type_Save выполняем различные действия.

        Select Case type_Save
            Case 1
                If path = "" Then
                    BCCAS.Message.Warning("В базе данных отсутствует путь к файлу документа.", caption)
                    Exit Sub
                Else
                    If Not File.Exists(path) Then
                        BCCAS.Message.Warning("Файл документа не найден по указанному пути:" & vbNewLine & path, caption)
                        Exit Sub
                    End If
                End If

            Case 2
                If name_file = "" Then
                    BCCAS.Message.Warning("В базе данных отсутствует наименование файла документа.", caption)
                    Exit Sub
                ElseIf pic Is Nothing Then
                    BCCAS.Message.Warning("Файл документа отсутствует в базе данных.", caption)
                    Exit Sub
                End If

            Case 3

                If path = "" Then
                    BCCAS.Message.Warning("В базе данных отсутствует url-ссылка на файл документа.", caption)
                    Exit Sub
                End If

            Case Else
                BCCAS.Message.Warning("Неизвестный способ хранения информации " & type_Save & " электронной копии документа" & vbNewLine & If(path = "", name_file, path), caption)
                Exit Sub

        End Select

        ' 4. Выгружаем документ во временный файл и открываем просмотрщиком.

        Select Case type_Save
            Case 1
                ' ShowByViewerFromReestr gets False for the stored on-disk file and True for the
                ' temporary copy and for the URL.
                Call ShowByViewerFromReestr(path, IntPtr.Zero, False)

            Case 2
                Try
                    ' NAME_FILE is used as the temporary file name, so the copy keeps the stored
                    ' name and extension.
                    Dim saveFullFileName = BCCAS.SpecialDirectory.CreateTempFile(name_file)
                    If saveFullFileName = "" Then
                        ' Thrown so the Catch below reports this failure with the same message as
                        ' a write error.
                        Throw New Exception("Не удалось создать файл" & vbNewLine & name_file & vbNewLine & "в каталоге для временных файлов.")
                    End If

                    File.WriteAllBytes(saveFullFileName, pic)

                    Call ShowByViewerFromReestr(saveFullFileName, IntPtr.Zero, True)

                Catch ex As Exception
                    BCCAS.Message.Error("Ошибка выгрузки документа" & vbNewLine & name_file & ".", ex, caption)
                End Try

            Case 3
                Call ShowByViewerFromReestr(path, IntPtr.Zero, True)

            Case Else
        End Select

    End Sub

    ''' <summary>
    ''' Builds a remark text from contract attributes, mainly steered by sUK_TYPE and sKODD. An
    ''' empty result means a required input is blank, nothing applies, or the type is unhandled.
    ''' </summary>
    Public Function MakePRIM_VBK(ByVal sKODD As String,
                                 ByVal sD_DOC As String,
                                 ByVal sUK_TYPE As String,
                                 ByVal sPR_N_RAZDEL_VBK As String,
                                 ByVal sPRIM_VBK As String,
                                 ByVal blnPR_911 As Boolean,
                                 ByVal blnPR_134 As Boolean,
                                 ByVal sPR_DU As String,
                                 ByVal sPR1_DU As String,
                                 ByVal sVEKSEL As String,
                                 ByVal blnPR_PROC_PLAT As Boolean,
                                 ByVal blnPR_NEVOZVR As Boolean,
                                 ByVal sVALK As String,
                                 ByVal sPR_265FZ As String,
                                 ByVal sSUM1_265FZ As String,
                                 ByVal sSUM1_N_265FZ As String,
                                 ByVal sSUM2_265FZ As String,
                                 ByVal sSUM2_N_265FZ As String,
                                 ByVal sFTS_LETTER_NUMBER As String,
                                 ByVal sFTS_LETTER_DATE As String) As String

        ' sKODD, sD_DOC and sUK_TYPE must all be non-blank, and none may be Nothing because Trim
        ' would throw.
        If sKODD.Trim.Length = 0 OrElse sD_DOC.Trim.Length = 0 OrElse sUK_TYPE.Trim.Length = 0 Then
            Return ""
        End If

        Dim d_20180301 As String = "20180301"
        Dim d_20200101 As String = "20200101"
        Dim d_doc As String
        ' sD_DOC is read with the day at positions 0–1, the month at 3–4 and the year at 6–9, then
        ' rebuilt as yyyymmdd. These fixed-width strings compare in date order, which the string
        ' comparisons below rely on.
        d_doc = sD_DOC.Substring(6, 4) & sD_DOC.Substring(3, 2) & sD_DOC.Substring(0, 2)
        Dim prim_911 As String = ""
        Dim prim_134 As String = ""

        If d_doc >= d_20180301 Then ' выбираем примечания, действующие с 01.03.2018
            prim_911 = "8.1.1"
            prim_134 = "11.3"
        Else
            prim_911 = "9.1.1"
            prim_134 = "13.4"
        End If

        Dim prim As String = ""

        ' Types 1, 2, 3, 4 and 9 fall through to the main branch below. Types 5 and 6 jump to
        ' m_56, and any other value jumps to m_unknown.
        Select Case sUK_TYPE.Trim
            Case "1", "2", "3", "4", "9"
            Case "5", "6"
                GoTo m_56
            Case Else
                GoTo m_unknown
        End Select

        Dim s_FTS_LETTER As String = ""
        ' The FTS letter part appears only for KODD 01_3 or 01_4 and only when both number and
        ' date are given. For example, number "12" and date "D" give "письмо ФТС N12 от D".
        If sFTS_LETTER_NUMBER.Length > 0 AndAlso sFTS_LETTER_DATE.Length > 0 _
                    AndAlso (sKODD = "01_3" Or sKODD = "01_4") Then
            s_FTS_LETTER = "письмо ФТС N" & sFTS_LETTER_NUMBER _
                            & " от " & sFTS_LETTER_DATE
        End If
        '-----------------------------------------------------------------------
        Dim sPrim_265FZ As String = ""
        ' The 265FZ part needs KODD 01_3, a document date on or after 20200101, sVALK "643", and
        ' sPR_265FZ equal to 00, 01, 02 or 12.
        If sKODD = "01_3" _
                    And d_doc >= d_20200101 _
                    And sVALK = "643" _
                    And Not IsNothing(sPR_265FZ) _
                    AndAlso Not Convert.IsDBNull(sPR_265FZ) _
                    AndAlso (sPR_265FZ = "00" Or sPR_265FZ = "01" Or sPR_265FZ = "02" Or sPR_265FZ = "12") _
                Then
            Dim s1 As String = ""
            Dim s2 As String = ""
            Dim s3 As String = ""
            Dim s4 As String = ""

            ' Each of the four sums becomes "0" when it is blank or is zero with two decimals in
            ' the current decimal symbol, such as "0,00" when that symbol is a comma. Otherwise
            ' Common.FormatSumForXML2 formats it. The results follow sPR_265FZ, separated by
            ' semicolons, so all-zero sums with code 01 give "01;0;0;0;0".
            If sSUM1_265FZ.Trim.Length = 0 Then
                s1 = "0"
            ElseIf sSUM1_265FZ.Trim = "0" & Common.strDecimalSymbol & "00" Then
                s1 = "0"
            Else
                s1 = Common.FormatSumForXML2(sSUM1_265FZ.Trim)
            End If
            '--
            If sSUM1_N_265FZ.Trim.Length = 0 Then
                s2 = "0"
            ElseIf sSUM1_N_265FZ.Trim = "0" & Common.strDecimalSymbol & "00" Then
                s2 = "0"
            Else
                s2 = Common.FormatSumForXML2(sSUM1_N_265FZ)
            End If
            '---
            If sSUM2_265FZ.Trim.Length = 0 Then
                s3 = "0"
            ElseIf sSUM2_265FZ.Trim = "0" & Common.strDecimalSymbol & "00" Then
                s3 = "0"
            Else
                s3 = Common.FormatSumForXML2(sSUM2_265FZ)
            End If
            '---
            If sSUM2_N_265FZ.Trim.Length = 0 Then
                s4 = "0"
            ElseIf sSUM2_N_265FZ.Trim = "0" & Common.strDecimalSymbol & "00" Then
                s4 = "0"
            Else
                s4 = Common.FormatSumForXML2(sSUM2_N_265FZ)
            End If
            '---
            sPrim_265FZ = sPR_265FZ & ";" & s1 & ";" & s2 & ";" & s3 & ";" & s4

        End If

        '-----------------------------------------------------------------------
        If sPrim_265FZ.Trim.Length > 0 Then
            ' From here each part is appended with "//" in front unless nothing has been collected
            ' yet, so no separator precedes the first part. The order is letter, 265FZ, PR_DU,
            ' PR1_DU, the 911 or 134 code, VEKSEL, and finally sPRIM_VBK.
            s_FTS_LETTER = s_FTS_LETTER & IIf(s_FTS_LETTER.Trim.Length > 0, "//" & sPrim_265FZ, sPrim_265FZ)
        End If
        '-----------------------------------------------------------------------
        If (sKODD <> "01_3" And sKODD <> "01_4") Then
            ' PR_DU is cleared for other KODD values, which also feeds the 911 and 134 tests
            ' below.
            sPR_DU = ""
        End If
        If sPR_DU.Trim.Length > 0 Then
            s_FTS_LETTER = s_FTS_LETTER & IIf(s_FTS_LETTER.Trim.Length > 0,
                                              "//" & sPR_DU.Trim,
                                              sPR_DU.Trim)
        End If
        '-----------------------------------------------------------------------
        If (sKODD <> "01_4") Then
            ' PR1_DU is kept only for KODD 01_4.
            sPR1_DU = ""
        End If
        If sPR1_DU.Trim.Length > 0 Then
            s_FTS_LETTER = s_FTS_LETTER & IIf(s_FTS_LETTER.Trim.Length > 0,
                                              "//" & sPR1_DU.Trim,
                                              sPR1_DU.Trim)
        End If
        '-----------------------------------------------------------------------

        If sPR_N_RAZDEL_VBK.Trim <> "2" Then ' Задание N 1774
            ' When sPR_N_RAZDEL_VBK is "2", the 911 and 134 codes and VEKSEL are all left out. The
            ' 911 code also needs KODD 01_3 or 01_4 and neither a PR_DU nor a PR1_DU part.
            If (sKODD <> "01_3" And sKODD <> "01_4") Or (sPR_DU.Trim.Length > 0 Or sPR1_DU.Trim.Length > 0) Then
                blnPR_911 = False
            End If
            If blnPR_911 = True Then
                s_FTS_LETTER = s_FTS_LETTER & IIf(s_FTS_LETTER.Trim.Length > 0,
                                                  "//" & prim_911,
                                                  prim_911)
            End If

            ' Testing blnPR_911 here makes the two codes exclusive: the 134 code is added only
            ' when the 911 code was not.
            If (sKODD <> "01_3" And sKODD <> "01_4") _
                        Or (sPR_DU.Trim.Length > 0 Or sPR1_DU.Trim.Length > 0 Or blnPR_911) Then
                blnPR_134 = False
            End If

            If blnPR_134 = True Then
                s_FTS_LETTER = s_FTS_LETTER & IIf(s_FTS_LETTER.Trim.Length > 0,
                                                  "//" & prim_134,
                                                  prim_134)
            End If
            '-----------------------------------------------------------------------
            If (sKODD <> "10_3" And sKODD <> "10_4") Then
                ' VEKSEL is kept only for KODD 10_3 or 10_4.
                sVEKSEL = ""
            End If
            If sVEKSEL.Trim.Length > 0 Then
                s_FTS_LETTER = s_FTS_LETTER & IIf(s_FTS_LETTER.Trim.Length > 0,
                                                  "//" & sVEKSEL.Trim,
                                                  sVEKSEL.Trim)
            End If
            '-----------------------------------------------------------------------
        End If
        '-----------------------------------------------------------------------
        If sPRIM_VBK.Trim.Length > 0 Then
            s_FTS_LETTER = s_FTS_LETTER & IIf(s_FTS_LETTER.Trim.Length > 0,
                                              "//" & sPRIM_VBK.Trim,
                                              sPRIM_VBK.Trim)
        End If
        ' Returning here keeps the main branch from running on into the m_56 label.
        Return s_FTS_LETTER

' This branch handles sUK_TYPE 5 and 6, and joins parts with "// " including a space, unlike the
' main branch. For example, KODD 13_3 with sUK_TYPE 5, an empty VEKSEL and both flags set gives
' "Ф// П".
m_56:   '------------------------
        prim = ""

        If (sKODD <> "10_3" And sKODD <> "10_4") Then
            sVEKSEL = ""
        End If
        ' Semicolons in VEKSEL get a following space, so "A;B" becomes "A; B".
        sVEKSEL = sVEKSEL.Replace(";", "; ")
        prim = sVEKSEL
        ' The Ф mark needs both KODD 13_3 and sUK_TYPE 5, while the П mark below needs only
        ' sUK_TYPE 5.
        If sKODD <> "13_3" _
                    Or sUK_TYPE.Trim <> "5" Then
            blnPR_NEVOZVR = False
        End If
        If blnPR_NEVOZVR Then
            prim = prim & IIf(prim.Trim.Length > 0,
                              "// Ф",
                              "Ф")
        End If
        '--------------------------------------------------------------
        If sUK_TYPE.Trim <> "5" Then
            blnPR_PROC_PLAT = False
        End If
        If blnPR_PROC_PLAT Then
            prim = prim & IIf(prim.Trim.Length > 0,
                              "// П",
                              "П")
        End If
        '--------------------------------------------------------------
        If sPRIM_VBK.Trim.Length > 0 Then
            prim = prim & IIf(prim.Trim.Length > 0,
                              "// " & sPRIM_VBK.Trim,
                              sPRIM_VBK.Trim)
        End If
        ' Returning here keeps this branch from running on into m_unknown.
        Return prim

m_unknown:
        ' Reached only for an unhandled sUK_TYPE. The message shows the value and the function
        ' then returns an empty string.
        BCCAS.Message.Information("Отсутствует обработка для кода вида контракта (кредитного договора) " & sUK_TYPE & "." & vbNewLine,
                                  "Сообщение для программистов")
        MakePRIM_VBK = ""
    End Function

#End Region


End Module
