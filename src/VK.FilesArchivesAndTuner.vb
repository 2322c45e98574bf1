' Groups helpers for several jobs: computing string MD5 hashes, calling single stored procedures,
' sending local or downloaded files to the shell print verb, building ARJ archives by running
' ARJ32.EXE, and drawing a stamp image from settings rows. The database helpers share the
' connection gConString, the timeout gCommandTimeout and, in most cases, gBANK_ID. Each of them
' closes the connection in Finally, so the next call starts from a closed connection that its
' adapter opens again. Most failures are shown to the user through MsgError or Message and
' reported as a False, empty or code return rather than rethrown.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Text
Imports System.Net
Imports System.Security.Cryptography
Imports BCCAS

Partial Module VK
    ''' <summary>
    ''' Вычисляет MD5-хэш из строки
    ''' </summary>
    ''' <param name="input">строка, MD5-хэш которой вычисляется</param>
    ''' <returns>MD5-хэш строки</returns>
    Function GetMd5Hash(ByVal input As String) As String
        ' The hash is taken over the UTF-8 bytes of the input, so non-ASCII text hashes by its
        ' UTF-8 encoding; the Using block disposes the MD5 object once the string is built.
        Using md5Hash As MD5 = MD5.Create()

            Dim data As Byte() = md5Hash.ComputeHash(Encoding.UTF8.GetBytes(input))

            Dim sBuilder As New StringBuilder

            ' Each of the 16 hash bytes becomes two lowercase hex digits through "x2", giving a
            ' 32-character string; leading zeros are kept, so a byte of 10 becomes "0a".
            For i = 0 To data.Length - 1
                sBuilder.Append(data(i).ToString("x2"))
            Next
            Return sBuilder.ToString()
        End Using
    End Function

    ''' <summary>
    ''' Проверка наличия записи (только по активным записям).
    ''' </summary>
    Public Function PS_CHECK_EXIST_PD_9_1_2(ByVal BANK_ID As String, _
                                    ByVal RESIDENT_ID As String, _
                                    ByVal PS_ID As String) As Boolean
        Dim ds As New DataSet

        ' Starts as False, so the error path and any RC other than 1 both give False.
        PS_CHECK_EXIST_PD_9_1_2 = False
        Try
            ' The three IDs are bound as named parameters, while @RC is passed as a literal 0; the
            ' answer is read back from the RC column of the first result set.
            Dim dataAdapter As New SqlDataAdapter("EXECUTE PS_CHECK_EXIST_PD_9_1_2 " & _
                                                    " @BANK_ID      = @BANK_ID" & _
                                                  ", @RESIDENT_ID  = @RESIDENT_ID" & _
                                                  ", @PS_ID        = @PS_ID" & _
                                                  ", @RC           = 0", _
                                                    gConString)
            dataAdapter.SelectCommand.Parameters.AddWithValue("@BANK_ID", BANK_ID)
            dataAdapter.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
            dataAdapter.SelectCommand.Parameters.AddWithValue("@PS_ID", PS_ID)
            dataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            dataAdapter.Fill(ds)

            ' The existence test passes only when RC equals 1. An empty result set makes Rows(0)
            ' throw, which lands in the Catch and returns False after the message.
            If ds.Tables(0).Rows(0).Item("RC") = 1 Then PS_CHECK_EXIST_PD_9_1_2 = True
            ds.Dispose()
        Catch ex As Exception
            MsgError("Ошибка при выполнении процедуры PS_CHECK_EXIST_PD_9_1_2." & vbCrLf + ex.ToString(), "Предупреждающее сообщение")
            Exit Function
        Finally
            ' Runs after both the normal path and the Exit Function in the Catch, so the shared
            ' connection is closed in every case.
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Вывод на печать файла локального каталога
    ''' </summary>
    ''' <param name="sPath">Путь к фалйлу</param>
    ''' <param name="Msg">Сообщение Об ошибке</param>
    ''' <returns>True - выполнена - False - не выполнена</returns>
    Public Function PrintFile(ByVal sPath As String, ByRef Msg As String) As Boolean
        Msg = ""
        ' ToUpper makes the extension test case-insensitive, so ".pdf" and ".PDF" are both
        ' refused, and the caller gets a message instead of a print attempt.
        If Path.GetExtension(sPath).ToUpper = ".PDF" Then
            Msg = "Печать PDF-файлов возможна только из режима ""Просмотр."""

            Return False
        Else

            Dim Pr As New Process
            With Pr
                .StartInfo.CreateNoWindow = True
                ' The "print" verb hands the file to whatever application the system associates
                ' with its extension, with its window hidden.
                .StartInfo.Verb = "print"
                .StartInfo.FileName = sPath
                .StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                Try
                    ' A failed start, for example when no application is registered for the
                    ' extension, returns False with a message; the process object is released
                    ' first.
                    .Start()
                Catch ex As Exception
                    .Close()
                    .Dispose()
                    Msg = "Не удалось выполнить печать документа." & vbCrLf & "Попробуйте выполнить печать документа из режима ""Просмотр."""
                    Return False
                End Try
                Try
                    ' CloseMainWindow asks the printing application to close, then WaitForExit
                    ' blocks with no timeout until it ends. Any error here is swallowed, so once
                    ' Start has succeeded the function reports True.
                    .CloseMainWindow()
                    .WaitForExit()
                    .Close()
                    .Dispose()
                Catch ex As Exception
                    'не вывожу каки либо сообщения
                End Try
            End With

        End If

        Return True
    End Function

    ''' <summary>
    ''' Вывод на печать файла по URL
    ''' </summary>
    ''' <param name="sPath">Путь к фалйлу</param>
    ''' <param name="Msg">Сообщение Об ошибке</param>
    ''' <returns>True - выполнена - False - не выполнена</returns>
    Public Function PrintURL(ByVal sPath As String, ByRef Msg As String) As Boolean
        Msg = ""
        Try
            ' A temp folder setting that is empty or whitespace only stops the call before any
            ' download.
            If gPathTemp.Trim.Length = 0 Then
                Msg = "Не найден каталог для временных файлов."
                Return False
            End If

            ' Removes one trailing backslash so the join below gives a single separator; this
            ' changes the global gPathTemp itself, e.g. "C:\Temp\" becomes "C:\Temp".
            If gPathTemp.Substring(gPathTemp.Length - 1, 1) = "\" Then gPathTemp = gPathTemp.Substring(0, gPathTemp.Length - 1)
            Dim sFileName As String = ""

            Using myClient As WebClient = New WebClient()
            ' The download authenticates as the current Windows user, for servers that need
            ' integrated sign-in.
            myClient.Credentials = CredentialCache.DefaultCredentials

            Dim myURI As New Uri(sPath)

            Dim segments As String() = myURI.Segments
            sFileName = gPathTemp & "\" & segments(UBound(segments))
            ' Removes any earlier file of the same name in the temp folder before the new copy is
            ' written.
            If File.Exists(sFileName) Then File.Delete(sFileName)
            myClient.DownloadFile(New Uri(sPath), sFileName)
            End Using

            ' The PDF check comes after the download, so a PDF is still saved in the temp folder
            ' before the call is refused.
            If Path.GetExtension(sFileName).ToUpper = ".PDF" Then
                Msg = "Печать PDF-файлов возможна только из режима ""Просмотр."""
                Return False
            Else

                Dim Pr As New Process
                With Pr
                    .StartInfo.CreateNoWindow = True
                    .StartInfo.Verb = "print"
                    .StartInfo.FileName = sFileName
                    .StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                    Try
                        .Start()
                    Catch ex As Exception
                        .Close()
                        .Dispose()
                        ' Unlike PrintFile, the message here includes the exception text.
                        Msg = "Не удалось выполнить печать документа." & vbCrLf & "Попробуйте выполнить печать документа из режима ""Просмотр.""" & vbCrLf & ex.ToString
                        Return False
                    End Try
                    Try
                        .CloseMainWindow()
                        .WaitForExit()
                        .Close()
                        .Dispose()
                    Catch ex As Exception
                        'ничего не делаем
                    End Try
                End With

            End If
        Catch ex As Exception
            ' Catches failures before printing starts, such as a bad URI, a failed download or a
            ' locked file that cannot be deleted, and returns them with the exception text.
            Msg = "Не удалось выполнить печать документа." & vbCrLf & "Попробуйте выполнить печать документа из режима ""Просмотр.""" & vbCrLf & ex.ToString
            Return False

        End Try
        Return True


    End Function

    Function AddFileToArjArchive(ByVal arjArchivePath As String, ByVal filePath As String, _
                                 Optional ByVal arjSize As Long = 0) As Boolean
        ' ARJ32.EXE is expected in the application's startup folder, which is also used as the
        ' working directory.
        Dim arjModulePath As String = Configuration.StartupPath + "\ARJ32.EXE"

        Try
            Using arjProcess As New Process

                With arjProcess.StartInfo
                    .FileName = arjModulePath
                    .WorkingDirectory = Configuration.StartupPath
                    ' ARJ's console text is read with OEM code page 866, so Cyrillic in its
                    ' messages and file names decodes correctly in the error text.
                    .StandardOutputEncoding = Encoding.GetEncoding(866)
                    ' A positive arjSize adds a volume switch in kilobytes, e.g. arjSize 1440
                    ' gives "-v1440k"; both paths are quoted so that spaces in them survive.
                    If arjSize > 0 Then
                        .Arguments = String.Format("a -e -i -y -v{0}k ""{1}"" ""{2}""", arjSize, arjArchivePath, filePath)
                    Else
                        .Arguments = String.Format("a -e -i -y ""{0}"" ""{1}""", arjArchivePath, filePath)
                    End If
                    .WindowStyle = ProcessWindowStyle.Hidden
                    .CreateNoWindow = True
                    ' Shell execution must be off for standard output to be redirected.
                    .UseShellExecute = False
                    .RedirectStandardOutput = True
                End With

                arjProcess.Start()

                ' Output is read to the end before the wait, so ARJ cannot stall on a full output
                ' pipe while this code waits for it to exit.
                Dim arjOutputText As String = arjProcess.StandardOutput.ReadToEnd()

                ' Both a timeout of 30000 ms and a nonzero exit code become exceptions; the
                ' exit-code case carries ARJ's console text. The Catch then shows them and returns
                ' False.
                If arjProcess.WaitForExit(30000) Then
                    If arjProcess.ExitCode <> 0 Then
                        Throw New Exception("Приложение ARJ32.EXE при завершении вернуло код " & arjProcess.ExitCode & "." & vbCrLf & vbCrLf & arjOutputText)
                    End If
                Else
                    Throw New Exception("Приложение ARJ32.EXE не ответило в течение 30 секунд.")
                End If

                arjProcess.Close()
            End Using

            Return True

        Catch ex As Exception
            ' The error detail lists the module path, the archive and the added file, so a user
            ' can see which of them was at fault.
            Message.Error("Ошибка при добавлении файла в архив.", _
                          "Путь к модулю ARJ32: " & arjModulePath & vbNewLine & _
                          "Архивный файл: " & arjArchivePath & vbNewLine & _
                          "Добавляемый файл: " & filePath & vbNewLine & vbNewLine & _
                          "Возможно, ошибка вызвана блокировкой процесса антивирусной программой. В этом случае добавьте модули АСВКБ и ARJ32.EXE в список исключений." & vbNewLine & vbNewLine & _
                          "Архивный файл не сформирован.", _
                          ex, "Создание архивного файла")
            Return False

        End Try

    End Function

    ' Deletes the given temp folders with their contents; a folder that is missing or cannot be
    ' deleted is left as it is.
    Sub DeleteTempFolders(ByVal ParamArray aFolders() As String)
        For Each sFolder As String In aFolders
            Try
                If System.IO.Directory.Exists(sFolder) Then
                    ' DeleteAllContents removes the folder together with every file and subfolder
                    ' in it.
                    My.Computer.FileSystem.DeleteDirectory(sFolder, FileIO.DeleteDirectoryOption.DeleteAllContents)
                End If
            Catch ex As Exception
            End Try
        Next
    End Sub

    ' Quits an Excel instance that a report leaves when it stops early or fails, without asking to
    ' save; an instance already gone is left as it is.
    Sub QuitExcel(ByVal xlsapp As Object)
        Try
            ' Alerts are turned off before Quit so Excel does not stop on a save prompt.
            ' ReleaseComObject then lets go of the COM reference; since xlsapp is late-bound, any
            ' failure in these calls is caught.
            xlsapp.DisplayAlerts = False
            xlsapp.Quit()
            System.Runtime.InteropServices.Marshal.ReleaseComObject(xlsapp)
        Catch
        End Try
    End Sub

    Function AddFolderToArjArchive(ByVal arjArchivePath As String, ByVal folderPath As String, _
                                   Optional ByVal arjSize As Long = 0, Optional ByVal fileMask As String = "", _
                                   Optional ByRef volumeCount As Integer = 0, Optional ByRef volume As List(Of String) = Nothing, _
                                   Optional ByVal SplitFiles As Long = 0, Optional ByVal DeletePrevArchive As Boolean = True) As Boolean

        Dim arjModulePath As String = Configuration.StartupPath + "\ARJ32.EXE"

        ' Trailing separators and spaces are trimmed so "{folder}\{mask}" gets a single backslash,
        ' e.g. "C:\Out\ " becomes "C:\Out".
        folderPath = folderPath.TrimEnd(Path.DirectorySeparatorChar, " ")

        ' The ByRef outputs are reset first, so a caller sees zero volumes and an empty list when
        ' the call fails before ARJ runs.
        volumeCount = 0
        volume = New List(Of String)()

        If DeletePrevArchive Then

            ' Сначала удаляем ранее сформированные архив и его тома (если таковые имеются).
            For Each fn As String In Directory.GetFiles(Path.GetDirectoryName(arjArchivePath)).Where(Function(fileName) Path.GetFileNameWithoutExtension(fileName).ToLower() = Path.GetFileNameWithoutExtension(arjArchivePath).ToLower())
                Try
                    File.Delete(fn)
                Catch ex As Exception
                    ' The first file that cannot be deleted stops the whole call with False. The
                    ' message names the main .arj file, or the volume by its file name.
                    If Path.GetExtension(fn).ToLower() = ".arj" Then
                        Message.Error("Ошибка при удалении ранее сформированного архивного файла" & vbNewLine & arjArchivePath & ".", _
                                      "Архивный файл не сформирован.", _
                                      ex, "Создание архивного файла")
                    Else
                        Message.Error("Ошибка при удалении ранее сформированного архивного файла" & vbNewLine & arjArchivePath & vbNewLine & "том" & vbNewLine & Path.GetFileName(fn) & ".", _
                                      "Архивный файл не сформирован.", _
                                      ex, "Создание архивного файла")
                    End If
                    Return False
                End Try
            Next

        End If

        Try
            Using arjProcess As New Process

                With arjProcess.StartInfo
                    .FileName = arjModulePath
                    .WorkingDirectory = Configuration.StartupPath
                    .StandardOutputEncoding = Encoding.GetEncoding(866)
                    ' Picks one of six command lines. A non-empty mask is appended as
                    ' "{folder}\{mask}", and SplitFiles = 1 adds "-vw" only when arjSize is
                    ' positive. For example, arjSize 2048, mask "*.xml" and SplitFiles 1 give: a
                    ' -e -i -y -v2048k -vw "archive" "folder\*.xml".
                    If arjSize > 0 And fileMask <> "" And SplitFiles = 1 Then
                        .Arguments = String.Format("a -e -i -y -v{0}k -vw ""{1}"" ""{2}\{3}""", arjSize, arjArchivePath, folderPath, fileMask)
                    ElseIf arjSize > 0 And fileMask <> "" Then
                        .Arguments = String.Format("a -e -i -y -v{0}k ""{1}"" ""{2}\{3}""", arjSize, arjArchivePath, folderPath, fileMask)
                    ElseIf arjSize > 0 And SplitFiles = 1 Then
                        .Arguments = String.Format("a -e -i -y -v{0}k -vw ""{1}"" ""{2}""", arjSize, arjArchivePath, folderPath)
                    ElseIf arjSize > 0 Then
                        .Arguments = String.Format("a -e -i -y -v{0}k ""{1}"" ""{2}""", arjSize, arjArchivePath, folderPath)
                    ElseIf fileMask <> "" Then
                        .Arguments = String.Format("a -e -i -y ""{0}"" ""{1}\{2}""", arjArchivePath, folderPath, fileMask)
                    Else
                        .Arguments = String.Format("a -e -i -y ""{0}"" ""{1}""", arjArchivePath, folderPath)
                    End If
                    ' Unlike AddFileToArjArchive, ARJ gets a normal visible window here, though
                    ' its output is still redirected.
                    .WindowStyle = ProcessWindowStyle.Normal
                    .CreateNoWindow = False
                    .UseShellExecute = False
                    .RedirectStandardOutput = True
                End With

                arjProcess.Start()

                Dim arjOutputText As String = arjProcess.StandardOutput.ReadToEnd()

                ' The wait allows 5 * 60 * 1000 = 300000 ms; a timeout or a nonzero exit code goes
                ' to the Catch and returns False.
                If arjProcess.WaitForExit(5 * 60 * 1000) Then
                    If arjProcess.ExitCode <> 0 Then
                        Throw New Exception("Приложение ARJ32.EXE при завершении вернуло код " & arjProcess.ExitCode & "." & vbCrLf & vbCrLf & arjOutputText)
                    End If
                Else
                    Throw New Exception("Приложение ARJ32.EXE не ответило в течение 5 минут.")
                End If

                arjProcess.Close()

                ' Volume names are taken from ARJ output lines that start with the 20-character
                ' marker "Creating archive  : " (two spaces before the colon). The line "Creating
                ' archive  : C:\Out\REP.ARJ" followed by CRLF yields "C:\Out\REP.ARJ".
                Dim volumeNameIndex As Integer = arjOutputText.IndexOf("Creating archive  : ")

                While volumeNameIndex <> -1

                    Dim nextCrLfIndex As Integer = arjOutputText.IndexOf(vbNewLine, volumeNameIndex + 20)

                    ' When the last marker line has no CRLF after it, the end position falls back
                    ' to the end of the text.
                    If nextCrLfIndex = -1 Then
                        nextCrLfIndex = arjOutputText.Length - 1
                    End If

                    volume.Add(arjOutputText.Substring(volumeNameIndex + 20, nextCrLfIndex - volumeNameIndex - 20).Trim())
                    ' The next search starts at the CRLF just found, so each marker is taken once
                    ' and the loop ends when no marker remains.
                    volumeNameIndex = arjOutputText.IndexOf("Creating archive  : ", nextCrLfIndex)

                End While

                ' volumeCount is simply the number of marker lines found.
                volumeCount = volume.Count()

                If volumeCount = 0 Then

                    ' With no names found, a warning is shown only when the earlier archive was
                    ' deleted first; when appending to an existing archive, an empty list passes
                    ' without a message.
                    If DeletePrevArchive Then

                        Message.Warning("Архивный файл был сформирован успешно, однако не удалось получить наименования созданных томов архивного файла.", _
                                        "Протокол работы модуля ARJ32:" & vbNewLine & arjOutputText, _
                                        "Создание архивного файла")

                    End If

                Else

                    ' Every parsed volume name is checked on disk, and the missing ones are listed
                    ' in a warning. The function still returns True.
                    If volume.Any(Function(fn As String) Not File.Exists(fn)) Then

                        Message.Warning("Архивный файл был сформирован успешно, однако не удалось обнаружить на диске следующие созданные тома архивного файла:" & vbNewLine & _
                                        String.Join(vbNewLine, volume.Where(Function(fn As String) Not File.Exists(fn))), _
                                        "Протокол работы модуля ARJ32:" & vbNewLine & arjOutputText & vbNewLine & vbNewLine & _
                                        "Возможно, ошибка вызвана блокировкой процесса антивирусной программой. В этом случае добавьте модуль ARJ32.EXE в список исключений.", _
                                        "Создание архивного файла")

                    End If

                End If

            End Using

            ' Reached with True whenever ARJ exited with code 0 in time, even if one of the
            ' warnings above was shown.
            Return True

        Catch ex As Exception
            Message.Error("Ошибка при добавлении файлов в архив.", _
                          "Путь к модулю ARJ32: " & arjModulePath & vbNewLine & _
                          "Архивный файл: " & arjArchivePath & vbNewLine & _
                          "Добавляемый каталог: " & folderPath & vbNewLine & _
                          "Маска имени файлов: " & fileMask & vbNewLine & vbNewLine & _
                          "Возможно, ошибка вызвана блокировкой процесса антивирусной программой. В этом случае добавьте модули АСВКБ и ARJ32.EXE в список исключений." & vbNewLine & vbNewLine & _
                          "Архивный файл не сформирован.", _
                          ex, "Создание архивного файла")

            Return False

        End Try

    End Function


#Region "TUNER_0409XXX .Чтение/Запись в настроечные таблицы"


    ''' <summary>
    ''' TUNER_0409XXX-Сохранение (вставка/изменение) настроечного параметра
    ''' </summary>
    ''' <param name="sP_NAME">Название параметра</param>
    ''' <param name="sP_VALUE">Значение параметра</param>
    ''' <returns>Код возврата процедуры TUNER_0409XXX_SAVE_VALUE</returns>
    Public Function TUNER_0409XXX_SetValue(ByVal sP_NAME As String, ByVal sP_VALUE As String) As Int16
        Dim ds As New DataSet
        Dim RC As Integer

        ' Return codes: 0 on success, the procedure's RC otherwise, and 16 when an exception
        ' occurs. RC 10 and 20 also show a message for a failed change or a failed insert; any
        ' other RC is returned without a message.
        TUNER_0409XXX_SetValue = 0
        Try
            ' The bank ID and the user UID are written into the SQL text, while the parameter name
            ' and value are bound as parameters.
            Dim dataAdapter As New SqlDataAdapter("EXECUTE TUNER_0409XXX_SAVE_VALUE @BANK_ID =  " & gBANK_ID.ToString() + _
                                                  ",  @UID     = " & Current.User.UID.ToString() & _
                                                  ", @P_NAME  = @P_NAME" & _
                                                  ",  @P_VALUE =  @P_VALUE" & _
                                                  ",  @RC" & vbTab & "   = 0", _
                                                    gConString)
            dataAdapter.SelectCommand.Parameters.AddWithValue("@P_NAME", sP_NAME)
            dataAdapter.SelectCommand.Parameters.AddWithValue("@P_VALUE", sP_VALUE)
            dataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            dataAdapter.Fill(ds)
            ' A NULL or non-numeric RC makes Convert.ToInt32 throw, which the Catch reports as 16.
            RC = Convert.ToInt32(ds.Tables(0).Rows(0).Item("RC"))
            TUNER_0409XXX_SetValue = RC
            Select Case RC
                Case 0
                Case 10
                    MsgError("Ошибка при изменении значения настроечного параметра:" & sP_NAME, "Сохранение параметра в таблице TUNER_0409XXX.")
                    Exit Function
                Case 20
                    MsgError("Ошибка при добавлении значения настроечного параметра:" & sP_NAME, "Сохранение параметра в таблице TUNER_0409XXX.")
            End Select
            ds.Dispose()
        Catch ex As Exception
            TUNER_0409XXX_SetValue = 16
            MsgError("Ошибка при при изменении значения настроечного параметра: " + sP_NAME, "Сохранение параметра в таблице TUNER_0409XXX.")
            Exit Function
        Finally
            gConString.Close()
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Функция чтения кода вида операции из счета
    ''' </summary>
    ''' <param name="RESIDENT_ID">Идентификатор резидента</param>
    ''' <param name="SCHET_ID">Идентификатор счета</param>
    ''' <returns>Код вида операции</returns>
    Public Function Read_KODV_by_SCHET_ID(ByVal RESIDENT_ID As Integer, ByVal SCHET_ID As Integer) As String
        Dim ds As New DataSet
        Try
            ' Both IDs are Integer, so only digits are concatenated into the command text.
            Dim dataAdapter As New SqlDataAdapter("EXECUTE SCHET_SELECT_BY_ID " + _
                                                  " @BANK_ID     = " & gBANK_ID & _
                                                  ", @RESIDENT_ID = " & RESIDENT_ID.ToString() & _
                                                  ", @SCHET_ID    = " & SCHET_ID.ToString(), _
                                                  gConString)
            dataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            dataAdapter.Fill(ds)
            ' An empty result and a NULL KODV both return "", just as the error path does, so ""
            ' alone does not tell a caller which case happened.
            If ds.Tables(0).Rows.Count > 0 Then
                If Convert.IsDBNull(ds.Tables(0).Rows(0).Item("KODV")) Then
                    Return ""
                Else
                    ' Trailing spaces from a fixed-width column are trimmed off.
                    Return ds.Tables(0).Rows(0).Item("KODV").ToString().Trim()
                End If
            Else
                Return ""
            End If
        Catch ex As Exception
            Read_KODV_by_SCHET_ID = ""
            MsgError("Ошибка чтения информации из таблицы SCHET." + vbCrLf + ex.ToString(), "Сообщение об ошибке")
            Exit Function
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Функция выполнения хранимой процедуры U4512_MAKE_CHANGES_NUMBER
    ''' </summary>
    ''' <param name="RESIDENT_ID">Идентификатор резидента</param>
    ''' <param name="FILES_ID">Идентификатор подшивки</param>
    ''' <returns>True - выполнена - False - не выполнена</returns>
    Public Function U4512_MAKE_CHANGES_NUMBER(ByVal RESIDENT_ID As Integer, ByVal FILES_ID As Integer, ByRef kkkk As String) As Boolean
        Dim ds As New DataSet
        Try
            Dim dataAdapter As New SqlDataAdapter("EXECUTE U4512_MAKE_CHANGES_NUMBER " + _
                                                   " @BANK_ID     = " & gBANK_ID & _
                                                   ", @RESIDENT_ID = " & RESIDENT_ID.ToString() & _
                                                   ", @FILES_ID    = " & FILES_ID.ToString(), _
                                                   gConString)
            dataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            dataAdapter.Fill(ds)
            ' No row, or a NULL CHANGES_NUMBER below, both give "0000" and count as success.
            If ds.Tables(0).Rows.Count <= 0 Then
                kkkk = "0000"
                Return True
            End If

            If Convert.IsDBNull(ds.Tables(0).Rows(0).Item("CHANGES_NUMBER")) Then
                kkkk = "0000"
            Else
                ' PadLeft only lengthens, so "7" becomes "0007" while "12345" stays "12345".
                kkkk = ds.Tables(0).Rows(0).Item("CHANGES_NUMBER").ToString().Trim().PadLeft(4, "0")
            End If
            Return True
        Catch ex As Exception
            MsgError("Ошибка выполнения хранимой процедуры U4512_MAKE_CHANGES_NUMBER." + vbCrLf + ex.ToString(), "Сообщение об ошибке")
            ' False is returned only after an exception, and kkkk is then left as the caller
            ' passed it.
            Return False
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Список направлений движения ценностей
    ''' </summary>
    Public Function IsDirectionOUT(ByVal DIRECTION As String) As Boolean
        IsDirectionOUT = False
        ' Only the first non-space character counts: "2", "9" or "0" gives True. For example " 21"
        ' gives True and "15" gives False; an empty or all-space string gives False.
        If (DIRECTION.Trim.Length > 0) Then
            If (DIRECTION.Trim.Substring(0, 1) = "2") Or (DIRECTION.Trim.Substring(0, 1) = "9") Or (DIRECTION.Trim.Substring(0, 1) = "0") Then
                IsDirectionOUT = True
            End If
        End If
    End Function

    ''' <summary>
    ''' Has no Try, so a bad font name, size or style in a row raises to the caller instead of
    ''' returning Nothing.
    ''' </summary>
    Private Function CreateES(DOC_TYPE As String,
                              RESIDENT_ID As String,
                              PS_ID As String,
                              PD_SPR_ID As String,
                              VO_SPR_ID As String) As Bitmap

        Dim cmd As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("TUNER_PRINT_ES_INFO_SELECT", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        cmd.Parameters.AddWithValue("@DOC_TYPE", DOC_TYPE)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
        ' Empty IDs are sent as DBNull, so the procedure gets NULL rather than an empty string.
        cmd.Parameters.AddWithValue("@PS_ID", IIf(PS_ID.Length > 0, PS_ID, Convert.DBNull.Value))
        cmd.Parameters.AddWithValue("@PD_SPR_ID", IIf(PD_SPR_ID.Length > 0, PD_SPR_ID, Convert.DBNull.Value))
        cmd.Parameters.AddWithValue("@VO_SPR_ID", IIf(VO_SPR_ID.Length > 0, VO_SPR_ID, Convert.DBNull.Value))

        Dim SecEx As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd)
        ' A true Status is treated as a failure: the error text is shown and no image is built.
        If SecEx.Status Then
            Message.Information("Произошла ошибка при чтении информации о штампе электронного документа:",
                                SecEx.Error.Message, "")
            Return Nothing
        End If

        ' A missing table or an empty one also gives Nothing, meaning no stamp is set up for this
        ' document type.
        If SecEx.DT Is Nothing Then Return Nothing
        If SecEx.DT.Rows.Count <= 0 Then Return Nothing


        ' The colour comes from the first row only, even though every row is read below.
        Dim stmp As New Stamp(3, SecEx.DT.Rows(0).Item("ES_COLOR").ToString)
        Dim StampText As String = ""

        ' Each row adds one text line in result order. STR_TYPE chooses the source: CUR_DATE
        ' prints the current time in the format FrmPrintES.GetDateFormat derives from STR_TEXT,
        ' the NAMEB_ values come from Current.Bank, and the UPOLNOMB_ values come from [GLOBAL]
        ' when DOC_TYPE is "VBK". Every other row uses STR_TEXT.
        For Each rw As DataRow In SecEx.DT.Rows
            Select Case rw.Item("STR_TYPE").ToString
                Case "CUR_DATE"
                    StampText = Now.ToString(FrmPrintES.GetDateFormat(rw.Item("STR_TEXT").ToString))
                Case "NAMEB_S"
                    StampText = Current.Bank.ShortName
                Case "NAMEB_F"
                    StampText = Current.Bank.TradeName
                Case "UPOLNOMB_FIO"
                    If DOC_TYPE = "VBK" Then
                        StampText = [GLOBAL].sFIOVBK
                    Else
                        StampText = rw.Item("STR_TEXT").ToString
                    End If
                Case "UPOLNOMB_DOL"
                    If DOC_TYPE = "VBK" Then
                        StampText = [GLOBAL].sDOLVBK
                    Else
                        StampText = rw.Item("STR_TEXT").ToString
                    End If
                Case Else
                    StampText = rw.Item("STR_TEXT").ToString
            End Select

            ' The font is built from the row's FONT_NAME, its FONT_SIZE as Single and its
            ' FONT_STYLE parsed by name, such as "Bold" or "Bold, Italic"; an unknown name throws.
            stmp.AddText(StampText, New Font(rw.Item("FONT_NAME").ToString, CType(rw.Item("FONT_SIZE"), Single),
                                             CType(System.Enum.Parse(GetType(FontStyle),
                                                                     System.Enum.Parse(GetType(FontStyle), rw.Item("FONT_STYLE").ToString)), FontStyle)))

        Next

        Return stmp.CreateImage
    End Function


End Module
