' Loads the currency-control register of incoming and outgoing documents from a delimited text
' file into SQL Server, one line per record, and writes a protocol of the outcome. checkFile
' screens the file first. Migrate_from_File_LOG_IN_OUT then reads the file line by line, splits
' each line and hands the fields to LOG_IN_OUT_to_SQL, which validates them, calls a stored
' procedure and returns a numeric code. Protokol_LOG_IN_OUT turns a nonzero code into protocol
' text and reads strERROR_MSG as left by that same call, so the two must run back to back for each
' line. CountRecInFile, Razdelitel and NumItogFile are read here but set elsewhere.
Imports System.IO

Partial Public Class FrmImportCSV
    Inherits System.Windows.Forms.Form



    '
    ' Проверяет наименование загружаемого файла
    '
    Private Function CheckNameFile(ByVal name As String) As Integer
        Dim n As Integer
        Dim separator() As Char = "\".ToCharArray                                                                  'выделяем имя файла
        Dim aa() As String = name.Split(separator)
        ' Only the text after the last backslash is compared, upper-cased and trimmed. For
        ' "C:\in\log_in_out.d " the key is "LOG_IN_OUT.D" and the result is 60. A name with no
        ' backslash is compared whole, and any unlisted name gives 1000.
        Select Case aa(UBound(aa, 1)).ToUpper.Trim
            Case "SPR_CONFIRM.D" : n = 10
            Case "OPLATA.D" : n = 20
            Case "PS.D" : n = 30
            Case "RESIDENT.D" : n = 40
            Case "SPR_VAL_OPR.D" : n = 50
            Case "LOG_IN_OUT.D" : n = 60
            Case Else : n = 1000
        End Select
        Return n

    End Function
    '
    'выдать протокол
    '
    Private Sub BtnProtokol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnProtokol.Click
        ' Starts Notepad from the Windows directory on the protocol file. WorkPath and protokol
        ' are joined by plain string concatenation, not Path.Combine, and Shell returns without
        ' waiting for Notepad to close.
        Call Shell(IO.Path.Combine(WinDirectory, "notepad.exe") & " " & WorkPath & protokol, vbNormalFocus)
    End Sub
    '
    'очищение полей 
    '
    Private Sub ClsField()
        '
        TBoxFileName.Text = ""
        ProgressBarCountRec.Value = 0
        LblItogi.Text = ""
        '
    End Sub
    Private Sub FrmImportCSV_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
    End Sub



    '
    'Загрузка Журнала регистрации входящих и исходящих документов валютного контроля из файла LOG_IN_OUT.D
    '
    Private Function Migrate_from_File_LOG_IN_OUT(ByVal nameFile As String) As Integer
        Dim i As Integer, i0 As Integer
        Dim RC As Integer
        ' Split with a Char array breaks on each character of Razdelitel separately. A
        ' multi-character value therefore splits on any of its characters, not on the whole
        ' string.
        Dim separator() As Char = Razdelitel.ToCharArray                 '# '; разделитель полей в строке
        Dim sDataInStrEnd As String = ""
        Dim mas() As String
        ' BadRec is a form-level counter reset for each file. It feeds the running totals and is
        ' also the return value.
        BadRec = 0
        Dim fStreamReader As StreamReader
        ' The code page comes from the global setting: 1251 when gCSVFormatFile is "Windows",
        ' otherwise 866.
        If VK.gCSVFormatFile = "Windows" Then
            fStreamReader = New StreamReader(nameFile, System.Text.Encoding.GetEncoding(1251)) 'Windows
        Else
            fStreamReader = New StreamReader(nameFile, System.Text.Encoding.GetEncoding(866)) 'DOC
        End If
        ProgressBarCountRec.Minimum = 0
        ' The bar's range comes from CountRecInFile, which is counted before this method runs. i0
        ' is written into it after each non-blank line.
        ProgressBarCountRec.Maximum = CountRecInFile

        PrintStroka("-----------------------------------------------------------------------------------------------------------------")
        PrintStroka("   Протокол загрузки Журнала регистрации входящих и исходящих документов валютного контроля  от " & Now.ToString)
        PrintStroka("-----------------------------------------------------------------------------------------------------------------")

        Do                                                              'А теперь строка
            sDataInStrEnd = fStreamReader.ReadLine
            ' ReadLine gives Nothing at end of file and "" for a blank line. Both jump to the loop
            ' test through Continue Do, and only Nothing ends the loop there, so blank lines are
            ' skipped without being numbered.
            If IsNothing(sDataInStrEnd) OrElse sDataInStrEnd.Trim.Length = 0 Then Continue Do
            ' i0 counts non-blank lines only. "Строка №" in the protocol is therefore the position
            ' among non-blank lines, not the physical line number in the file.
            i0 += 1
            mas = sDataInStrEnd.Split(separator)

            RC = LOG_IN_OUT_to_SQL(mas)
            If RC <> 0 Then
                ' A rejected record is named in the protocol by field 6 (document name) and field
                ' 1 (registration number). A placeholder is substituted when the split produced
                ' too few fields, and the If operator keeps the index from being evaluated in that
                ' case.
                Protokol_LOG_IN_OUT("Строка № " & i0.ToString.PadRight(6), RC, vbCrLf & sParagraf & "Наименование документа валютного контроля : " & _
                (If(mas.Length < 7, "[значение не задано]", mas(6))) & vbCrLf & sParagraf & "Регистрационный номер документа валютного контроля в банке : " _
              & (If(mas.Length < 2, "[значение не задано]", mas(1))))
                ' The raw line is also copied unchanged to the file opened as NumItogFile, so that
                ' file collects every rejected line.
                Print(NumItogFile, sDataInStrEnd & vbCrLf)
                BadRec += 1
            Else
                If chkOKInfo.Checked = True Then
                    PrintStroka("---------------------------------------------------------------------------------")
                    PrintStroka("Строка № " & i0.ToString.PadRight(6) & " Успешно загружено :" & vbCrLf & sParagraf & "Наименование документа валютного контроля : " & _
                (If(mas.Length < 7, "[значение не задано]", mas(6))) & vbCrLf & sParagraf & "Регистрационный номер документа валютного контроля в банке : " _
              & (If(mas.Length < 2, "[значение не задано]", mas(1))))
                End If
            End If
            '
            ReDim mas(0)
            ' Clearing the string keeps the loop condition true after a processed line. The loop
            ' can end only through the Continue Do path above, when ReadLine returns Nothing.
            sDataInStrEnd = ""
            ProgressBarCountRec.Value = i0
            ProgressBarCountRec.Refresh()
            ' The success figure is derived as total minus rejected, not counted. With
            ' CountRecInFile = 100 and BadRec = 3 after reading 10 lines, the label already shows
            ' 97 successful.
            LblItogi.Text = "Всего записей " & CountRecInFile.ToString & " Успешно обработано " & (CountRecInFile - BadRec).ToString & " Отвергнуто " & BadRec.ToString
            LblItogi.Refresh()

        Loop While Not sDataInStrEnd Is Nothing
        '
        PrintStroka("------------------------------------------------------------------------------")
        PrintStroka("Всего записей " & CountRecInFile.ToString & " Успешно обработано " & (CountRecInFile - BadRec).ToString & " Отвергнуто " & BadRec.ToString)

        fStreamReader.Close()
        ProgressBarCountRec.Value = 0
        ProgressBarCountRec.Refresh()
        ' The caller gets the count of rejected lines, so zero means every non-blank line was
        ' accepted.
        Return BadRec
    End Function

    '
    '
    Private Function LOG_IN_OUT_to_SQL(ByVal data() As String) As Integer
        ' Returns 0 on success and a local validation code (2000–2900) when a field fails the
        ' checks below. Otherwise it returns the stored procedure's @RC, or 10 when any exception
        ' occurs. strERROR_MSG is cleared first and filled only by the procedure or the exception
        ' path.
        Dim count As Integer = 0
        LOG_IN_OUT_to_SQL = 0
        strERROR_MSG = ""
        count = UBound(data)

        ' UBound is the last index, so exactly 14 fields are required. A line with 13 separators
        ' splits into 14 elements and gives 13; 12 separators give 2000 and 14 give 2100. These
        ' checks run before the connection is opened.
        If count < 13 Then Return 2000 '  Количество параметров меньше допустимого
        If count > 13 Then Return 2100 '  Количество параметров превышает допустимое
        Try
            ' The connection is opened before field validation, so every early Return below still
            ' passes through Finally, which closes the shared gConString.
            gConString.Open()
            Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "LOG_IN_OUT_LOAD_FROM_CSV"
            cmd.Connection = gConString
            cmd.CommandTimeout = gCommandTimeout

            ' @RC and @ERROR_MSG are output parameters read back after execution. Their values
            ' become the return code and strERROR_MSG.
            cmd.Parameters.Add(New SqlClient.SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))
            cmd.Parameters.Add(New SqlClient.SqlParameter("@ERROR_MSG", SqlDbType.VarChar, 8000, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))

            '0 Регистрационный номер резидента для выбора базы
            If IsNothing(data(0)) Then ' Код резидента
                ' For this field and each optional field below, Nothing or an all-blank value is
                ' sent as DBNull, and any other value is sent trimmed.
                cmd.Parameters.AddWithValue("@RESIDENT_BASE_NUMBER", DBNull.Value)
            Else
                If data(0).Trim.Length = 0 Then
                    cmd.Parameters.AddWithValue("@RESIDENT_BASE_NUMBER", DBNull.Value)
                Else
                    cmd.Parameters.AddWithValue("@RESIDENT_BASE_NUMBER", data(0).Trim)
                End If
            End If
            '1  Номер записи (5)
            If IsNothing(data(1)) Then ' Номер записи
                cmd.Parameters.AddWithValue("@NUMBER_LOG", DBNull.Value)
            Else
                If data(1).Trim.Length = 0 Then
                    cmd.Parameters.AddWithValue("@NUMBER_LOG", DBNull.Value)
                Else
                    cmd.Parameters.AddWithValue("@NUMBER_LOG", data(1).Trim)
                End If
            End If
            '2 Дата записи (10)
            If IsNothing(data(2)) Then ' Дата записи
                cmd.Parameters.AddWithValue("@DATE_LOG", DBNull.Value)
            Else
                If data(2).Trim.Length = 0 Then
                    cmd.Parameters.AddWithValue("@DATE_LOG", DBNull.Value)
                Else
                    ' A date that fails CheckDateFull rejects the whole line with 2200 before any
                    ' database call. A valid date is converted from DD.MM.YYYY text to a Date.
                    If Not CheckDateFull(data(2).Trim, True) Then Return 2200 ' Некорректный формат даты регистрации документа
                    cmd.Parameters.AddWithValue("@DATE_LOG", Convert_DDdotMMdotYYYY_To_Date(data(2).Trim))
                End If
            End If

            '3 Номер ПС (8)
            If IsNothing(data(3)) Then ' Номер ПС
                cmd.Parameters.AddWithValue("@N_PS", DBNull.Value)
            Else
                If data(3).Trim.Length = 0 Then
                    cmd.Parameters.AddWithValue("@N_PS", DBNull.Value)
                Else
                    cmd.Parameters.AddWithValue("@N_PS", data(3).Trim)
                End If
            End If
            '4 Код направления движения документа (1)  (обязательный)
            If IsNothing(data(4)) Then Return 2300  '  Не указан обязательный параметр №5 (направление документа валютного контроля)
            ' Field 4 is mandatory. CInt on non-numeric text throws, and the Catch turns that into
            ' code 10, not a validation code.
            If data(4).Trim.Length = 0 Then Return 2300  '  Не указан обязательный параметр №5 (направление документа валютного контроля)
            cmd.Parameters.AddWithValue("@DIRECTION_LOG", CInt(data(4).Trim))
            '5  Код формата представления документа (1)
            If IsNothing(data(5)) Then
                cmd.Parameters.AddWithValue("@FORMAT_DOC", DBNull.Value)
            Else
                If data(5).Trim.Length = 0 Then
                    cmd.Parameters.AddWithValue("@FORMAT_DOC", DBNull.Value)
                Else
                    ' Field 5 follows the same rule: a non-integer value ends in the Catch with
                    ' code 10.
                    cmd.Parameters.AddWithValue("@FORMAT_DOC", CInt(data(5).Trim))
                End If
            End If
            '6 Наименование документа (80) (обязательный)
            If IsNothing(data(6)) Then Return 2800  '  Не указан обязательный параметр №7 (Наименование документа)
            ' Field 6 is the second mandatory field; a missing or blank value gives 2800.
            If data(6).Trim.Length = 0 Then Return 2800  '  Не указан обязательный параметр №7 (Наименование документа)
            cmd.Parameters.AddWithValue("@NAME_DOC", data(6).Trim)
            '7 Номер документа (20)
            If IsNothing(data(7)) Then
                cmd.Parameters.AddWithValue("@NUMBER_DOC", DBNull.Value)
            Else
                If data(7).Trim.Length = 0 Then
                    cmd.Parameters.AddWithValue("@NUMBER_DOC", DBNull.Value)
                Else
                    cmd.Parameters.AddWithValue("@NUMBER_DOC", data(7).Trim)
                End If
            End If
            '8  Дата документа (10)
            If IsNothing(data(8)) Then
                cmd.Parameters.AddWithValue("@DATE_DOC", DBNull.Value)
            Else
                If data(8).Trim.Length = 0 Then
                    cmd.Parameters.AddWithValue("@DATE_DOC", DBNull.Value)
                Else
                    ' The document date follows the same rule as the record date but reports 2900.
                    If Not CheckDateFull(data(8).Trim, True) Then Return 2900 ' Некорректный формат даты документа
                    cmd.Parameters.AddWithValue("@DATE_DOC", Convert_DDdotMMdotYYYY_To_Date(data(8).Trim))
                End If
            End If
            '9 Примечание (100)
            If IsNothing(data(9)) Then ' Примечание
                cmd.Parameters.AddWithValue("@PRIM", DBNull.Value)
            Else
                If data(9).Trim.Length = 0 Then
                    cmd.Parameters.AddWithValue("@PRIM", DBNull.Value)
                Else
                    cmd.Parameters.AddWithValue("@PRIM", data(9).Trim)
                End If
            End If

            '10 Путь к загруженному файлу (100)
            If IsNothing(data(10)) Then ' путь к файлу
                cmd.Parameters.AddWithValue("@PATH_FILE", DBNull.Value)
            Else
                If data(10).Trim.Length = 0 Then
                    cmd.Parameters.AddWithValue("@PATH_FILE", DBNull.Value)
                Else
                    cmd.Parameters.AddWithValue("@PATH_FILE", data(10).Trim)
                End If
            End If
            '11  ФИО представителя по доверенности (260)
            If IsNothing(data(11)) Then ' ФИО Регистратора
                cmd.Parameters.AddWithValue("@FIO_UPOLNOMB", DBNull.Value)
            Else
                If data(11).Trim.Length = 0 Then
                    cmd.Parameters.AddWithValue("@FIO_UPOLNOMB", DBNull.Value)
                Else
                    cmd.Parameters.AddWithValue("@FIO_UPOLNOMB", data(11).Trim)
                End If
            End If
            '12 Должность представителя по доверенности (140)
            If IsNothing(data(12)) Then ' Должность Регистратора
                cmd.Parameters.AddWithValue("@DOL_UPOLNOMB", DBNull.Value)
            Else
                If data(12).Trim.Length = 0 Then
                    cmd.Parameters.AddWithValue("@DOL_UPOLNOMB", DBNull.Value)
                Else
                    cmd.Parameters.AddWithValue("@DOL_UPOLNOMB", data(12).Trim)
                End If
            End If

            ' The bank identifier comes from the global gBANK_ID, not from the file.
            cmd.Parameters.Add(New SqlClient.SqlParameter("@BANK_ID", gBANK_ID))

            cmd.ExecuteNonQuery()
            ' @RC is converted with Convert.ToInt16 and widened to the Integer return. A nonzero
            ' value from the procedure reaches the protocol unchanged.
            LOG_IN_OUT_to_SQL = Convert.ToInt16(cmd.Parameters("@RC").Value)
            strERROR_MSG = cmd.Parameters("@ERROR_MSG").Value
        Catch ex As Exception
            ' Any exception, whether from a conversion, the connection or the procedure, gives 10.
            ' The protocol entry for 10 prints the strERROR_MSG set here, while the full exception
            ' text goes only to the message box.
            LOG_IN_OUT_to_SQL = 10
            strERROR_MSG = " Ошибка при Загрузке данных Журнала регистрации входящих и исходящих документов валютного контроля."
            Call MsgError(" Ошибка при Загрузке данных Журнала регистрации входящих и исходящих документов валютного контроля." & vbCrLf & ex.ToString())
        Finally
            gConString.Close()
        End Try
    End Function
    '
    ' Журнал регистрации входящих и исходящих документов валютного контроля 
    '
    Private Sub Protokol_LOG_IN_OUT(ByVal N_Str As String, ByVal RC As Integer, ByVal Atribut As String)
        PrintStroka("---------------------------------------------------------------------------------")
        ' Each code from LOG_IN_OUT_to_SQL maps to a fixed message followed by Atribut. Only code
        ' 10 appends strERROR_MSG, and an unlisted code prints just the number, without N_Str or
        ' Atribut.
        Select Case RC
            Case 10 ' вернулся пустой dt
                PrintStroka(N_Str & " Ошибка при загрузке информации: " & Atribut & vbCrLf & strERROR_MSG)
            Case 2000
                PrintStroka(N_Str & " Количество переданных параметров не соответствует количеству параметров, приведённому в Инструкции: " & Atribut)
            Case 2100
                PrintStroka(N_Str & " Количество переданных параметров превышает количество параметров, приведённых в Инструкции: " & Atribut)
            Case 2200
                PrintStroka(N_Str & " Неверный формат или значение даты регистрации документа валютного контроля в банке: " & Atribut)
            Case 2300
                PrintStroka(N_Str & " Не указан обязательный параметр №5 (Направление документа валютного контроля): " & Atribut)
            Case 2400
                PrintStroka(N_Str & " Значение направления документа валютного контроляне не является целочисленным: " & Atribut)
            Case 2500
                PrintStroka(N_Str & " Значение направления документа валютного контроляне не входит в допустимый диапазон значений: " & Atribut)
            Case 2600
                PrintStroka(N_Str & " Значение формата документа валютного контроля не является целочисленным: " & Atribut)
            Case 2700
                PrintStroka(N_Str & " Значение формата документа валютного контроляне не входит в допустимый диапазон значений: " & Atribut)
            Case 2800
                PrintStroka(N_Str & " Не указан обязательный параметр №7 (Наименование документа валютного контроля): " & Atribut)
            Case 2900
                PrintStroka(N_Str & " Неверный формат или значение даты документа валютного контроля: " & Atribut)

            Case Else
                PrintStroka("Необработанный код возврата: " & RC.ToString)
        End Select
    End Sub
    '
    ' Проверка файлов
    Private Function checkFile(sFileName As String) As Boolean
        ' проверка расширения файла
        Dim sExtension = Path.GetExtension(sFileName).ToUpper
        ' The comparison uses the upper-cased extension, so ".csv" and ".CSV" both pass.
        Dim sAcceptExtensions As New List(Of String) From {".D", ".TXT", ".CSV"}
        ' Because of AndAlso, the question is asked only for an unlisted extension, and only a Yes
        ' answer aborts; No lets the import continue.
        If Not sAcceptExtensions.Contains(sExtension.ToUpper) AndAlso
            BCCAS.Message.Question("Расширение загружаемого файла не соответствует рекомендуемым АСВКБ (.d / .txt / .csv)." & vbCrLf & "Продолжение загрузки может привести к ошибкам.", "Прервать загрузку файла?", Me.Text, True) = DialogResult.Yes Then
            Return False
        End If

        'проверка наличия разделителей в файле
        Try
            ' The whole file is read into memory just to look for '#'. This check uses the literal
            ' '#', separately from Razdelitel, which is used when splitting lines.
            Dim content = File.ReadAllText(sFileName)
            If content.IndexOf("#") < 0 Then
                BCCAS.Message.Information("Файл некорректен (не содержит символов-разделителей #).", "Загрузка прервана.", Me.Text)
                Return False
            End If
        Catch ex As Exception
            ' Any read failure, such as a missing or locked file, is reported and treated as a
            ' failed check.
            BCCAS.Message.Error("Ошибка при чтении файла " & sFileName & " .", ex, Me.Text)
            Return False
        End Try

        ' True means both checks passed, or the user chose to continue past the extension warning.
        Return True
    End Function

End Class
