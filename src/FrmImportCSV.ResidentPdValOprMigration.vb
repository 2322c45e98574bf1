' Loads delimited text files into the database one row at a time through stored procedures, and
' writes a protocol log and a file of rejected rows. BtnRun_Click checks the chosen file and opens
' the protocol and reject files in that file's folder. For each file picked in OFD, it counts the
' non-blank rows and then calls the Migrate_from_File_* routine that matches TypeCsv. Each routine
' reads lines in code page 1251 or 866, splits them on Razdelitel and passes the fields to a
' *_to_SQL function. It reports any nonzero code through a Protokol_* routine. The file numbers,
' BadRec, CountRecInFile and the stored-procedure messages are shared form state, so PrintStroka
' works only after BtnRun_Click has opened NumFileProtokol.
Imports System.IO
Imports System.Text
Imports System.Data.SqlClient
Imports BCCAS
Imports BCCAS.Data


Partial Public Class FrmImportCSV
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Checks and binds one split client row to the RESIDENTS_LOAD_FROM_CSV procedure and returns a
    ''' code: 0 means loaded. 2000–3200 mark a row rejected before the call, 10 marks an exception,
    ''' and any other value is the procedure's own return value. Protokol_RES turns these codes into
    ''' protocol text.
    ''' </summary>
    Private Function RESIDENT_to_SQL(ByVal data() As String) As Integer

        Dim n As Integer
        Dim cmd As SqlCommand
        Dim RC As Integer

        n = 0
        RC = 0
        ' The messages are shared with Protokol_RES, so they are cleared for each row; otherwise a
        ' rejected row would carry the previous row's procedure messages.
        strWARN_MSG = ""
        strERROR_MSG = ""

        ' UBound is the last index, so the row must have 25 to 44 fields. A row of 24 fields gives
        ' 23 and is rejected with 2000; a row of 45 fields gives 44 and is rejected with 2100.
        n = UBound(data)

        If n < 24 Then
            RC = 2000
        ElseIf n > 43 Then
            RC = 2100
        Else

            Try
                ' The command runs on the shared connection gConString, which is opened only just
                ' before execution and closed in Finally.
                cmd = New SqlCommand("RESIDENTS_LOAD_FROM_CSV", gConString)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandTimeout = CInt(gCommandTimeout)

                ' The procedure's RETURN value comes back through @RC and becomes this function's
                ' result when the call completes.
                cmd.Parameters.Add("@RC", SqlDbType.Int).Direction = ParameterDirection.ReturnValue
                cmd.Parameters.Add(New SqlParameter("@WARN_MSG", SqlDbType.VarChar, 8000)).Direction = ParameterDirection.Output
                cmd.Parameters.Add(New SqlParameter("@ERROR_MSG", SqlDbType.VarChar, 8000)).Direction = ParameterDirection.Output

                '///// 1
                If MakeParameterString_FromString(cmd, "@RESIDENT_BASE_NUMBER", data(0), True, False, 40) <> 0 Then
                    ' A nonzero result for a required field (the True argument) is reported as a
                    ' missing mandatory parameter. Exit Try skips the remaining fields and the
                    ' database call, but Finally still runs.
                    RC = 2200
                    Exit Try
                End If

                '///// 2
                If MakeParameterString_FromString(cmd, "@NAMER", data(1), True, False, 300) <> 0 Then
                    RC = 2300
                    Exit Try
                End If

                '//// 3
                Dim iTemp As Integer
                iTemp = MakeParameterDateTime_FromString(cmd, "@DREG", data(2), False, False)
                ' Only result 3 from the date helper rejects the row; any other result lets
                ' loading continue.
                If iTemp = 3 Then
                    RC = 2400
                    Exit Try
                End If

                '//// 4
                MakeParameterString_FromString(cmd, "@INN", data(3), False, False, 12)
                '//// 5
                MakeParameterString_FromString(cmd, "@KPP", data(4), False, False, 9)
                '//// 6
                MakeParameterString_FromString(cmd, "@OKPOR", data(5), False, False, 10)
                '//// 7
                MakeParameterString_FromString(cmd, "@OGRN", data(6), False, False, 15)
                '//// 8
                Dim iTemp7 As Integer
                iTemp7 = MakeParameterDateTime_FromString(cmd, "@DGR", data(7), False, False)
                If iTemp7 = 3 Then
                    RC = 2500
                    Exit Try
                End If
                '//// 9
                Dim iTemp9 As Integer
                iTemp9 = MakeParameterDateTime_FromString(cmd, "@DGREG", data(8), False, False)
                If iTemp9 = 3 Then
                    RC = 2600
                    Exit Try
                End If
                '//// 10
                MakeParameterString_FromString(cmd, "@SUB", data(9), False, False, 250)
                '//// 11
                MakeParameterString_FromString(cmd, "@REGION", data(10), False, False, 250)
                '//// 12
                MakeParameterString_FromString(cmd, "@CITY", data(11), False, False, 250)
                '//// 13
                MakeParameterString_FromString(cmd, "@PUNKT", data(12), False, False, 250)
                '//// 14
                MakeParameterString_FromString(cmd, "@STREET", data(13), False, False, 250)
                '//// 15
                MakeParameterString_FromString(cmd, "@HOUSE", data(14), False, False, 100)
                '//// 16
                MakeParameterString_FromString(cmd, "@KORPUS", data(15), False, False, 100)
                '//// 17
                MakeParameterString_FromString(cmd, "@OFFICE", data(16), False, False, 100)
                '//// 18
                MakeParameterString_FromString(cmd, "@TEL", data(17), False, False, 50)
                '//// 19
                MakeParameterString_FromString(cmd, "@TELG", data(18), False, False, 50)
                '//// 20
                MakeParameterString_FromString(cmd, "@E_MAIL", data(19), False, False, 50)
                '//// 21
                MakeParameterString_FromString(cmd, "@FAX", data(20), False, False, 20)
                '//// 22
                If MakeParameterString_FromString(cmd, "@TYPE", data(21), True, False, 1) <> 0 Then
                    ' Fields 22–24 are required and one, one and three characters long; each has
                    ' its own code so the protocol can name the field.
                    RC = 2700
                    Exit Try
                End If
                '//// 23
                If MakeParameterString_FromString(cmd, "@PR_REZ", data(22), True, False, 1) <> 0 Then
                    RC = 2800
                    Exit Try
                End If
                '//// 24
                If MakeParameterString_FromString(cmd, "@KSTR", data(23), True, False, 3) <> 0 Then
                    RC = 2900
                    Exit Try
                End If
                '//// 25
                MakeParameterString_FromString(cmd, "@NSET", GetParam(data, 24), False, False, 3)
                '//// 26
                MakeParameterString_FromString(cmd, "@PRIM", GetParam(data, 25), False, False, 250)

                '///// 27
                Select Case MakeParameterInteger_FromString(cmd, "@CHECK_DBL", GetParam(data, 26), False, True, 0, 1)

                    Case 2
                        RC = 3000
                    Case 3
                        RC = 3100
                    Case Else


                        '//// 28
                        MakeParameterString_FromString(cmd, "@NAMER_S", GetParam(data, 27), False, False, 300)
                        '//// 29
                        MakeParameterString_FromString(cmd, "@KIO", GetParam(data, 28), False, False, 5)
                        '//// 30
                        MakeParameterString_FromString(cmd, "@PLACE_GREG", GetParam(data, 29), False, False, 500)
                        '//// 31
                        MakeParameterString_FromString(cmd, "@PLACE_LOCATION", GetParam(data, 30), False, False, 1000)
                        '//// 32
                        MakeParameterString_FromString(cmd, "@POST_ADRESS", GetParam(data, 31), False, False, 500)
                        '//// 33
                        MakeParameterString_FromString(cmd, "@PLACE_LIVE_ADRESS", GetParam(data, 32), False, False, 1000)
                        '//// 34
                        MakeParameterString_FromString(cmd, "@PLACE_LOCATION_ADRESS", GetParam(data, 33), False, False, 1000)
                        '//// 35
                        MakeParameterString_FromString(cmd, "@KOD_CERTIF", GetParam(data, 34), False, False, 10)
                        '//// 36
                        MakeParameterString_FromString(cmd, "@NUMBER_CERTIF", GetParam(data, 35), False, False, 50)
                        '//// 37
                        MakeParameterString_FromString(cmd, "@NAME_ORG_CERTIF", GetParam(data, 36), False, False, 500)
                        '//// 38
                        If MakeParameterDateTime_FromString(cmd, "@DATE_CERTIF", GetParam(data, 37), False, False) = 3 Then
                            ' Exit Select leaves RC at 3200 and skips ExecuteNonQuery; the
                            ' connection was never opened, so Finally has nothing open to close.
                            RC = 3200
                            Exit Select
                        End If
                        '//// 39
                        MakeParameterString_FromString(cmd, "@SERVICE_OFFICE", GetParam(data, 38), False, False, 100)
                        '//// 40
                        MakeParameterString_FromString(cmd, "@NAMER_B", GetParam(data, 39), False, False, 300)
                        '//// 41
                        MakeParameterString_FromString(cmd, "@INDEX", GetParam(data, 40), False, False, 20)
                        '//// 42
                        MakeParameterString_FromString(cmd, "@VID_KOD", GetParam(data, 41), False, False, 3)
                        '//// 43
                        MakeParameterString_FromString(cmd, "@FLP_PRIZ", GetParam(data, 42), False, False, 1)

                        ' The bank identifier comes from global state, not from the row, so every
                        ' row in a run is loaded under the same bank.
                        cmd.Parameters.Add(New SqlParameter("@BANK_ID", gBANK_ID))

                        ' Opening here, after all checks pass, means rejected rows never touch the
                        ' connection.
                        Call cmd.Connection.Open()

                        Call cmd.ExecuteNonQuery()

                        ' A procedure return of 0 counts as success in Migrate_from_File_Resident;
                        ' any other value is logged through Protokol_RES.
                        RC = cmd.Parameters("@RC").Value

                        strWARN_MSG = cmd.Parameters("@WARN_MSG").Value
                        strERROR_MSG = cmd.Parameters("@ERROR_MSG").Value

                End Select

            Catch ex As Exception
                ' Any failure in binding, opening or executing is shown to the user and written to
                ' the protocol, and the row gets code 10.
                MsgError("  Ошибка при Загрузке данных Клиента  " + vbNewLine + ex.ToString)
                RC = 10
            Finally
                ' SqlConnection.Close on an already closed connection does nothing, so this is
                ' safe to reach from every Exit Try path.
                gConString.Close()
            End Try

        End If

        Return RC

    End Function

    ''' <summary>
    ''' Reads one client file line by line, loads each non-blank line through RESIDENT_to_SQL, and
    ''' returns the number of rejected lines. BtnRun_Click deletes the file only when this returns
    ''' 0.
    ''' </summary>
    Private Function Migrate_from_File_Resident(ByVal nameFile As String) As Integer

        Dim n As Integer, i As Integer
        Dim fSymb As StreamReader
        Dim data() As String
        ' Each character of Razdelitel acts as a separator on its own, because Split is given a
        ' character array.
        Dim unp() As Char = Razdelitel.ToCharArray
        Dim alltext As String = ""

        BadRec = 0

        ' "Windows" files are read in Windows Cyrillic code page 1251; any other setting uses DOS
        ' code page 866.
        If gCSVFormatFile = "Windows" Then
            fSymb = New StreamReader(nameFile, System.Text.Encoding.GetEncoding(1251))
        Else
            fSymb = New StreamReader(nameFile, System.Text.Encoding.GetEncoding(866))
        End If

        ProgressBarCountRec.Minimum = 0
        ' CountRecInFile comes from DefCountRec, which skips blank lines in the same way, so i
        ' ends at the maximum.
        ProgressBarCountRec.Maximum = CountRecInFile

        Call PrintStroka("--------------------------------------------------------")
        Call PrintStroka("   Протокол загрузки Клиентов Банка  от " + Now.ToString)
        Call PrintStroka("--------------------------------------------------------")

        Do

            alltext = fSymb.ReadLine

            If Not (IsNothing(alltext)) Then
                ' Continue Do jumps to the Loop While test; a blank line is not Nothing, so
                ' reading goes on without counting it.
                If alltext.Trim.Length = 0 Then Continue Do

                i = i + 1

                data = alltext.Split(unp)
                n = RESIDENT_to_SQL(data)
                If n <> 0 Then
                    ' The If guards print a placeholder when a short row lacks the field, which
                    ' avoids an index error. For example, a one-field row shows its identifier and
                    ' the placeholder as its name.
                    Call Protokol_RES("Строка № " & i.ToString.PadRight(6), n, (vbNewLine + sParagraf & "Базовый идентификатор Клиента Банка : " + If(data.Length < 1, "[значение не задано]", data(0))) + vbNewLine + sParagraf + "Наименование                        : " + If(data.Length < 2, "[значение не задано]", data(1)))
                    ' The rejected line is copied unchanged to the reject file, so it can be
                    ' corrected and loaded again.
                    Print(NumItogFile, alltext + vbNewLine)
                    BadRec += 1
                Else
                    If chkOKInfo.Checked = True Then
                        Call PrintStroka("---------------------------------------------------------------------------------")
                        Call PrintStroka("Строка № " & i.ToString.PadRight(6) + " Успешно загружено :" + vbNewLine + sParagraf + "Базовый идентификатор Клиента Банка : " + If(data.Length < 1, "[значение не задано]", data(0)) + vbNewLine + sParagraf + "Наименование                        : " + If(data.Length < 2, "[значение не задано]", data(1)))
                    End If
                End If

                ReDim data(0)
                alltext = ""

                ProgressBarCountRec.Value = i
                ProgressBarCountRec.Refresh()

                ' Rows not yet read count as successes. For example, with 100 rows, after 10 rows
                ' of which 2 were bad, the label shows 98 processed and 2 rejected.
                LblItogi.Text = "Всего записей " + CountRecInFile.ToString + " Успешно обработано " + (CountRecInFile - BadRec).ToString + " Отвергнуто " + BadRec.ToString
                LblItogi.Refresh()

            End If

        Loop While alltext IsNot Nothing

        Call PrintStroka("------------------------------------------------------------------------------")
        Call PrintStroka("Всего записей " + CountRecInFile.ToString + " Успешно обработано " + (CountRecInFile - BadRec).ToString + " Отвергнуто " + BadRec.ToString)

        fSymb.Close()

        ProgressBarCountRec.Value = 0
        ProgressBarCountRec.Refresh()

        Return BadRec

    End Function

    ''' <summary>
    ''' Writes one protocol entry for a rejected row: N_Str is the row label, RC selects the message
    ''' and Atribut holds the row's key fields.
    ''' </summary>
    Private Sub Protokol_RES(ByVal N_Str As String, ByVal RC As Integer, ByVal Atribut As String)

        Call PrintStroka("---------------------------------------------------------------------------------")

        Select Case RC

            Case 10
                ' Code 10 comes from the exception handler or from the procedure itself. The
                ' procedure's error text is appended; after an exception it is the empty text set
                ' at the start of the row.
                Call PrintStroka(N_Str + " Ошибка при загрузке информации: " + Atribut + vbNewLine + strERROR_MSG)

            Case 2000
                Call PrintStroka(N_Str + " Количество переданных параметров не соответствует количеству параметров, приведённому в Инструкции: " + Atribut)

            Case 2100
                Call PrintStroka(N_Str + " Количество переданных параметров превышает количество параметров, приведённых в Инструкции: " + Atribut)

            Case 2200
                Call PrintStroka(N_Str + " Не указан обязательный параметр №1 (Базовый идентификатор Клиента Банка): " + Atribut)

            Case 2300
                Call PrintStroka(N_Str + " Не указан обязательный параметр №2 (Наименование): " + Atribut)

            Case 2400
                Call PrintStroka(N_Str + " Неверный формат или значение даты регистрации Клиента в Банке: " + Atribut)

            Case 2500
                Call PrintStroka(N_Str + " Неверный формат или значение даты внесения записи в гос. реестр: " + Atribut)

            Case 2600
                Call PrintStroka(N_Str + " Неверный формат или значение даты гос. регистрации: " + Atribut)

            Case 2700
                Call PrintStroka(N_Str + " Не указан обязательный параметр №22 (Тип Клиента Банка): " + Atribut)

            Case 2800
                Call PrintStroka(N_Str + " Не указан обязательный параметр №23 (Признак резидент\нерезидент): " + Atribut)

            Case 2900
                Call PrintStroka(N_Str + " Не указан обязательный параметр №24 (Код страны регистрации Клиента Банка): " + Atribut)

            Case 3000, 3100
                Call PrintStroka(N_Str + " Некорректное значение признака применения контроля на дублирование информации по базовому идентификатору Клиента Банка: " + Atribut)

            Case 3200
                Call PrintStroka(N_Str + " Неверный формат или значение даты выдачи документа, удостоверяющего личность физического лица : " + Atribut)

            Case Else
                ' Procedure return codes other than 0 and 10 land here, and only the number is
                ' logged.
                Call PrintStroka("Необработанный код возврата: " + RC.ToString)

        End Select

    End Sub

    ''' <summary>
    ''' The result is built by adding to the function name, which is returned when the loop ends.
    ''' </summary>
    Private Function DefWorkPath(ByVal nameFiledata As String) As String
        DefWorkPath = ""
        Dim data() As String
        Dim unp() As Char = "\/".ToCharArray

        ' All parts but the last are joined, each followed by a backslash. "C:\in\a.csv" gives
        ' "C:\in\" ("/in/a.csv" gives "\in\"), and a name with no folder gives an empty string, so
        ' files land in the current folder.
        data = nameFiledata.Split(unp)

        For i As Integer = 0 To (UBound(data) - 1)
            DefWorkPath += data(i) + "\"
        Next

    End Function

    ''' <summary>
    ''' Runs one import: it checks the file box, opens the shared protocol and reject files, loads
    ''' every file picked in OFD, and can save timestamped copies of both files.
    ''' </summary>
    Private Sub BtnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRun.Click

        Dim RC As Integer
        ' The timestamp is taken once, so both copies made at the end share the same suffix.
        Dim dt As String = Format(DateTime.Now, "yyyyMMdd_HHmmss")

        Me.LblItogi.Text = ""

        If Me.TBoxFileName.Text.Trim.Length = 0 Then
            MsgBox("Не выбран файл", MsgBoxStyle.Exclamation, "Выбор файла")
            Exit Sub
        End If
        If Not File.Exists(Me.TBoxFileName.Text.Trim) Then
            MsgBox("Указанный файл не найден.", MsgBoxStyle.Exclamation, "Выбор файла")
            Exit Sub
        End If

        ' The working folder comes from the text box, while the loop below processes
        ' OFD.FileNames. All picked files share one protocol and one reject file.
        WorkPath = DefWorkPath(Me.TBoxFileName.Text.Trim)
        NumFileProtokol = FreeFile()
        ' OpenMode.Output truncates, so each run replaces the previous protocol and reject file.
        FileOpen(NumFileProtokol, WorkPath + protokol, OpenMode.Output)
        NumItogFile = FreeFile()
        FileOpen(NumItogFile, WorkPath + ItogFile, OpenMode.Output)

        Try
        For Each FileName In OFD.FileNames

            ' If checkFile fails, the files are closed and the run ends; no protocol copies are
            ' made.
            If Not (checkFile(FileName)) Then
                FileClose(NumFileProtokol)
                FileClose(NumItogFile)
                Exit Sub
            End If

            ' The count must be set before the migrate routine starts, because it sets the
            ' progress maximum and the totals.
            CountRecInFile = DefCountRec(FileName)

            ProgressBarCountRec.Value = 0

            ' A TypeCsv that matches no case leaves RC as it was before this file.
            Select Case TypeCsv
                Case "SPR_CONFIRM"
                    RC = Migrate_from_File_PD(FileName)

                Case "OPLATA"
                    RC = Migrate_from_File_OPL(FileName)

                Case "PS"
                    RC = Migrate_from_File_PS(FileName)

                Case "RESIDENT"
                    RC = Migrate_from_File_Resident(FileName)

                Case "SPR_VAL_OPR"
                    RC = Migrate_from_File_ValOpr(FileName)
                Case "LOG_IN_OUT"
                    RC = Migrate_from_File_LOG_IN_OUT(FileName)

            End Select

            ' Deletion needs both the option and a zero result, that is, no rejected rows in this
            ' file.
            If chkDelFile.Checked = True And RC = 0 Then
                File.Delete(FileName)
                TBoxFileName.Text = ""
            End If

        Next
        Catch
            ' A file that cannot be read must not leave the protocol and reject files open, or
            ' the next run cannot open them again.
            FileClose(NumFileProtokol)
            FileClose(NumItogFile)
            Throw
        End Try

        ' The files are closed before copying so that all buffered protocol text is in the copies.
        FileClose(NumFileProtokol)
        FileClose(NumItogFile)

        If gMakeProtokolOnLoad Then
            ' For example, with WorkPath "C:\in\", protocol name "log.txt" and type RESIDENT, the
            ' copy is "C:\in\log_RESIDENT__" plus the yyyyMMdd_HHmmss stamp and ".txt".
            FileCopy(WorkPath + protokol, WorkPath + IO.Path.GetFileNameWithoutExtension(protokol) + "_" + TypeCsv + "__" + dt + ".txt")
            FileCopy(WorkPath + ItogFile, WorkPath + IO.Path.GetFileNameWithoutExtension(ItogFile) + "_" + TypeCsv + "__" + dt + ".txt")
        End If

        ' The protocol button is enabled only after a run has completed and closed the files.
        Me.BtnProtokol.Enabled = True
    End Sub

    Private Sub PrintStroka(ByVal Stroka As String)
        ' Writes to the protocol file number opened in BtnRun_Click; it needs that file to be
        ' open.
        Print(NumFileProtokol, Stroka + vbNewLine)
    End Sub

    Private Sub MsgError(ByVal Stroka As String)
        ' Errors are both shown and logged, so the protocol records them even after the dialog is
        ' dismissed.
        MsgBox(Stroka, vbExclamation, "Сообщение о ошибке")
        Print(NumFileProtokol, Stroka + vbNewLine)
    End Sub

    ''' <summary>
    ''' Counts the non-blank lines in a file. It uses the same blank-line rule as the migrate loops,
    ''' so their progress bars end exactly at the maximum.
    ''' </summary>
    Private Function DefCountRec(ByVal nameFile As String) As Integer

        Dim fSymb As StreamReader
        Dim CountRec As Integer = 0
        Dim alltext As String

        ' The count uses the reader's default encoding; only whether a line is blank affects the
        ' result.
        fSymb = New StreamReader(nameFile)

        Do

            alltext = fSymb.ReadLine

            If Not (IsNothing(alltext)) Then
                If alltext.Trim.Length = 0 Then Continue Do

                CountRec += 1

            End If

        Loop While alltext IsNot Nothing


        fSymb.Close()

        DefCountRec = CountRec

    End Function

    ''' <summary>
    ''' Loads confirming-document rows through PD_to_SQL in the same loop as the client routine, and
    ''' returns the number of rejected rows.
    ''' </summary>
    Private Function Migrate_from_File_PD(ByVal nameFile As String) As Integer

        Dim n As Integer, i As Integer
        Dim fSymb As StreamReader
        Dim data() As String
        Dim unp() As Char = Razdelitel.ToCharArray
        Dim alltext As String = ""

        BadRec = 0

        If gCSVFormatFile = "Windows" Then
            fSymb = New StreamReader(nameFile, System.Text.Encoding.GetEncoding(1251))
        Else
            fSymb = New StreamReader(nameFile, System.Text.Encoding.GetEncoding(866))
        End If

        ProgressBarCountRec.Minimum = 0
        ProgressBarCountRec.Maximum = CountRecInFile

        Call PrintStroka("-------------------------------------------------------------------")
        Call PrintStroka("   Протокол загрузки информации справок о подтверждающих документах")
        Call PrintStroka("   из текстового файла в базу данных валютного контроля")
        Call PrintStroka("   от " + Now.ToString)
        Call PrintStroka("-------------------------------------------------------------------")

        Do

            alltext = fSymb.ReadLine

            If Not (IsNothing(alltext)) Then
                If alltext.Trim.Length = 0 Then Continue Do

                i = i + 1

                data = alltext.Split(unp)
                n = PD_to_SQL(data)
                If n <> 0 Then
                    ' The fields are printed in a different order from their indexes, for example
                    ' the date at index 3 comes after the document number at index 5. Both sums
                    ' pass through FormatSumForSQL, and each length check shows a placeholder
                    ' instead of failing on a short row.
                    Call Protokol_PD("Строка № " & i.ToString.PadRight(6), n, (vbNewLine + sParagraf & "Базовый номер Клиента  - " + If(data.Length < 1, "[значение не задано]", data(0))) + vbNewLine + sParagraf + "Номер УК - " + If(data.Length < 2, "[значение не задано]", data(1)) + vbNewLine + sParagraf + "Код вида документа ПД - " + If(data.Length < 5, "[значение не задано]", data(4)) + vbNewLine + sParagraf + "Номер подтверждающего документа - " + If(data.Length < 6, "[значение не задано]", data(5)) + vbNewLine + sParagraf + "Дата  документа - " + If(data.Length < 4, "[значение не задано]", data(3)) + vbNewLine + sParagraf + "Код валюты документа - " + If(data.Length < 7, "[значение не задано]", data(6)) + vbNewLine + sParagraf + "Сумма в валюте документа - " + If(data.Length < 8, "[значение не задано]", FormatSumForSQL(data(7))) + vbNewLine + sParagraf + "Код валюты контракта - " + If(data.Length < 9, "[значение не задано]", data(8)) + vbNewLine + sParagraf + "Сумма в валюте контракта - " + If(data.Length < 10, "[значение не задано]", FormatSumForSQL(data(9))) + vbNewLine)
                    ' Rejected lines go verbatim to the shared reject file, after the rows of any
                    ' earlier file in the same run.
                    Print(NumItogFile, alltext + vbNewLine)
                    BadRec += 1
                Else
                    If chkOKInfo.Checked = True Then
                        Call PrintStroka("---------------------------------------------------------------------------------")
                        Call PrintStroka("Строка № " & i.ToString.PadRight(6) + " Успешно загружено :" + vbNewLine + sParagraf + "Базовый номер Клиента  - " + If(data.Length < 1, "[значение не задано]", data(0)) + vbNewLine + sParagraf + "Номер УК - " + If(data.Length < 2, "[значение не задано]", data(1)) + vbNewLine + sParagraf + "Код вида документа ПД - " + If(data.Length < 5, "[значение не задано]", data(4)) + vbNewLine + sParagraf + "Номер подтверждающего документа - " + If(data.Length < 6, "[значение не задано]", data(5)) + vbNewLine + sParagraf + "Дата  документа - " + If(data.Length < 4, "[значение не задано]", data(3)) + vbNewLine + sParagraf + "Код валюты документа - " + If(data.Length < 7, "[значение не задано]", data(6)) + vbNewLine + sParagraf + "Сумма в валюте документа - " + If(data.Length < 8, "[значение не задано]", FormatSumForSQL(data(7))) + vbNewLine + sParagraf + "Код валюты контракта - " + If(data.Length < 9, "[значение не задано]", data(8)) + vbNewLine + sParagraf + "Сумма в валюте контракта - " + If(data.Length < 10, "[значение не задано]", FormatSumForSQL(data(9))) + vbNewLine)
                    End If
                End If

                ReDim data(0)

                ProgressBarCountRec.Value = i
                ProgressBarCountRec.Refresh()

                LblItogi.Text = "Всего записей " + CountRecInFile.ToString + " Успешно обработано " + (CountRecInFile - BadRec).ToString + " Отвергнуто " + BadRec.ToString
                LblItogi.Refresh()

            End If

        Loop While alltext IsNot Nothing

        Call PrintStroka("------------------------------------------------------------------------------")
        Call PrintStroka("Всего записей " + CountRecInFile.ToString + " Успешно обработано " + (CountRecInFile - BadRec).ToString + " Отвергнуто " + BadRec.ToString)

        fSymb.Close()

        ProgressBarCountRec.Value = 0
        ProgressBarCountRec.Refresh()

        Return BadRec

    End Function

    ''' <summary>
    ''' Loads currency-operation rows through ValOpr_to_SQL using the same read, split, log and
    ''' progress steps, and returns the number of rejected rows.
    ''' </summary>
    Private Function Migrate_from_File_ValOpr(ByVal nameFile As String) As Integer

        Dim n As Integer, i As Integer
        Dim fSymb As StreamReader
        Dim data() As String
        Dim unp() As Char = Razdelitel.ToCharArray
        Dim alltext As String = ""

        BadRec = 0

        If gCSVFormatFile = "Windows" Then
            fSymb = New StreamReader(nameFile, System.Text.Encoding.GetEncoding(1251))
        Else
            fSymb = New StreamReader(nameFile, System.Text.Encoding.GetEncoding(866))
        End If

        ProgressBarCountRec.Minimum = 0
        ProgressBarCountRec.Maximum = CountRecInFile

        Call PrintStroka("------------------------------------------------------------")
        Call PrintStroka("   Протокол загрузки информации справок о валютных операциях")
        Call PrintStroka("   из текстового файла в базу данных валютного контроля")
        Call PrintStroka("   от " + Now.ToString)
        Call PrintStroka("------------------------------------------------------------")

        Do

            alltext = fSymb.ReadLine

            If Not (IsNothing(alltext)) Then
                If alltext.Trim.Length = 0 Then Continue Do

                i = i + 1

                data = alltext.Split(unp)
                n = ValOpr_to_SQL(data)
                If n <> 0 Then
                    ' The report lists indexes 0, 2, 3, 1, 5, 6, 7 and 8 in that order and leaves
                    ' index 4 out. A row with fewer than nine fields still logs, with
                    ' placeholders.
                    Call Protokol_ValOpr("Строка № " & i.ToString.PadRight(6), n, (vbNewLine + sParagraf & "Базовый номер Клиента  " + If(data.Length < 1, "[значение не задано]", data(0))) + vbNewLine + sParagraf + "Дата представления справки " + If(data.Length < 3, "[значение не задано]", data(2)) + vbNewLine + sParagraf + "Номер счета  " + If(data.Length < 4, "[значение не задано]", data(3)) + vbNewLine + sParagraf + "Дата справки  " + If(data.Length < 2, "[значение не задано]", data(1)) + vbNewLine + sParagraf + "Направление  " + If(data.Length < 6, "[значение не задано]", data(5)) + vbNewLine + sParagraf + "Код операции  " + If(data.Length < 7, "[значение не задано]", data(6)) + vbNewLine + sParagraf + "Код валюты  " + If(data.Length < 8, "[значение не задано]", data(7)) + vbNewLine + sParagraf + "Сумма операции  " + If(data.Length < 9, "[значение не задано]", data(8)) + vbNewLine)
                    Print(NumItogFile, alltext + vbNewLine)
                    BadRec += 1
                Else
                    If chkOKInfo.Checked = True Then
                        Call PrintStroka("---------------------------------------------------------------------------------")
                        Call PrintStroka("Строка № " & i.ToString.PadRight(6) + " Успешно загружено :" + vbNewLine + sParagraf + "Базовый номер Клиента  " + If(data.Length < 1, "[значение не задано]", data(0)) + vbNewLine + sParagraf + "Дата представления справки " + If(data.Length < 3, "[значение не задано]", data(2)) + vbNewLine + sParagraf + "Номер счета  " + If(data.Length < 4, "[значение не задано]", data(3)) + vbNewLine + sParagraf + "Дата справки  " + If(data.Length < 2, "[значение не задано]", data(1)) + vbNewLine + sParagraf + "Направление  " + If(data.Length < 6, "[значение не задано]", data(5)) + vbNewLine + sParagraf + "Код операции  " + If(data.Length < 7, "[значение не задано]", data(6)) + vbNewLine + sParagraf + "Код валюты  " + If(data.Length < 8, "[значение не задано]", data(7)) + vbNewLine + sParagraf + "Сумма операции  " + If(data.Length < 9, "[значение не задано]", data(8)) + vbNewLine)
                    End If
                End If

                ReDim data(0)

                ProgressBarCountRec.Value = i
                ProgressBarCountRec.Refresh()

                LblItogi.Text = "Всего записей " + CountRecInFile.ToString + " Успешно обработано " + (CountRecInFile - BadRec).ToString + " Отвергнуто " + BadRec.ToString
                LblItogi.Refresh()

            End If

        Loop While alltext IsNot Nothing

        Call PrintStroka("------------------------------------------------------------------------------")
        Call PrintStroka("Всего записей " + CountRecInFile.ToString + " Успешно обработано " + (CountRecInFile - BadRec).ToString + " Отвергнуто " + BadRec.ToString)

        fSymb.Close()

        ProgressBarCountRec.Value = 0
        ProgressBarCountRec.Refresh()

        ' BadRec is shared form state that is reset at the start of each file, so the result
        ' counts only this file's rejected rows.
        Return BadRec

    End Function

End Class
