' Shared helpers for a partial module: text joining, a fixed code/name lookup table, combo-box
' loading, a single search window, clipboard and spreadsheet-column helpers, an external archiver
' run as a child process, stored path settings, and report period lookup. The database helpers
' follow one pattern: build an EXECUTE statement, fill a DataSet through a data adapter on the
' shared gConString connection, and close that connection in Finally. Newer helpers use
' BCCAS.Current.Sql commands run through BCCAS.Security.Sql.ExecuteQuery and check its Status
' instead. Failures are reported to the user inside each helper and turned into a neutral return
' value (False, "", 16 or empty strings), so callers only test the result.
Imports ELSANOR.BCCGEN
Imports ELSANOR.Common
Imports ELSANOR.MDI
Imports ELSANOR.REFRESH
Imports ELSANOR.Codes
Imports ELSANOR.R910
Imports ELSANOR.RF318

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System.IO
Imports System.Text
Imports ClosedXML.Excel

Imports BCCAS
Imports BCCAS.Data
Imports BCCAS.Dialogs

Partial Module VK


    ''' <summary>
    ''' Joins the two trimmed values with "//" when both have text, or returns whichever one has
    ''' text. Whitespace-only counts as empty. For example, " A " and "B" give "A//B", and "" with "
    ''' B " gives "B". Both arguments must be non-Nothing because Trim is called on each.
    ''' </summary>
    Public Function MakeOPLATA_PRIM_VBK(sPR_CASH As String, sPRIM As String) As String
        Dim fn_return As String = ""
        Dim s As String = ""
        If sPR_CASH.Trim.Length = 0 And sPRIM.Trim.Length = 0 Then
            s = ""
        ElseIf sPR_CASH.Trim.Length = 0 And sPRIM.Trim.Length > 0 Then
            s = sPRIM.Trim
        ElseIf sPR_CASH.Trim.Length > 0 And sPRIM.Trim.Length = 0 Then
            s = sPR_CASH.Trim
        ElseIf sPR_CASH.Trim.Length > 0 And sPRIM.Trim.Length > 0 Then
            s = sPR_CASH.Trim & "//" & sPRIM.Trim
        Else
            s = ""
        End If
        fn_return = s
        Return fn_return
    End Function

    ''' <summary>
    ''' Builds a new in-memory two-column Code/Name table on every call, with rows in ascending code
    ''' order. Codes are two-character strings with leading zeros kept ("01", not 1), so callers
    ''' must match them as strings.
    ''' </summary>
    Public Function ReadTU() As DataTable
        Dim dtTU As New DataTable
        dtTU.Columns.Add("Code", GetType(String))
        dtTU.Columns.Add("Name", GetType(String))
        dtTU.Rows.Add("01", "ГУ Банка России по Алтайскому краю")
        dtTU.Rows.Add("03", "Южное ГУ Банка России (Краснодарский край)")
        dtTU.Rows.Add("04", "Отделение Красноярск")
        dtTU.Rows.Add("05", "Дальневосточное ГУ")
        dtTU.Rows.Add("07", "Отделение Ставрополь")
        dtTU.Rows.Add("08", "Отделение Хабаровск")
        dtTU.Rows.Add("10", "Отделение Благовещенск (Амурская обл.)")
        dtTU.Rows.Add("11", "Отделение Архангельск")
        dtTU.Rows.Add("12", "Отделение Астрахань")
        dtTU.Rows.Add("14", "Отделение  Белгород")
        dtTU.Rows.Add("15", "Отделение Брянск")
        dtTU.Rows.Add("17", "Отделение Владимир")
        dtTU.Rows.Add("18", "Отделение Волгоград")
        dtTU.Rows.Add("19", "Отделение Вологда")
        dtTU.Rows.Add("20", "Отделение Воронеж")
        dtTU.Rows.Add("22", "Волго-Вятское ГУ Банка России (Нижегородская область)")
        dtTU.Rows.Add("24", "Отделение Иваново")
        dtTU.Rows.Add("25", "Отделение Иркутск")
        dtTU.Rows.Add("26", "Отделение - НБ Республика Ингушетия")
        dtTU.Rows.Add("27", "Отделение Калининград")
        dtTU.Rows.Add("28", "Отделение Тверь")
        dtTU.Rows.Add("29", "Отделение Калуга")
        dtTU.Rows.Add("30", "Отделение Петропавловск-Камчатский ")
        dtTU.Rows.Add("32", "Отделение Кемерово")
        dtTU.Rows.Add("33", "Отделение Киров")
        dtTU.Rows.Add("34", "Отделение Кострома")
        dtTU.Rows.Add("35", "Отделение Республика Крым")
        dtTU.Rows.Add("36", "Отделение Самара")
        dtTU.Rows.Add("37", "Отделение Курган")
        dtTU.Rows.Add("38", "Отделение Курск")
        dtTU.Rows.Add("40", "Северо-Западное ГУ Банка России (г.Санкт-Петербург)")
        dtTU.Rows.Add("41", "Отделение Ленинградское")
        dtTU.Rows.Add("42", "Отделение Липецк")
        dtTU.Rows.Add("44", "Отделение Магадан")
        dtTU.Rows.Add("45", "ГУ Банка России по Центральному федеральному округу (Московский регион)")
        dtTU.Rows.Add("47", "Отделение Мурманск")
        dtTU.Rows.Add("49", "Отделение Новгород")
        dtTU.Rows.Add("50", "ГУ Банка России по Новосибирской области")
        dtTU.Rows.Add("52", "Отделение Омск")
        dtTU.Rows.Add("53", "Отделение Оренбург")
        dtTU.Rows.Add("54", "Отделение Орел")
        dtTU.Rows.Add("56", "Отделение Пенза")
        dtTU.Rows.Add("57", "Отделение Пермь")
        dtTU.Rows.Add("58", "Отделение Псков")
        dtTU.Rows.Add("60", "Отделение Ростов-на-Дону")
        dtTU.Rows.Add("61", "Отделение Рязань")
        dtTU.Rows.Add("63", "Отделение Саратов")
        dtTU.Rows.Add("64", "Отделение Южно-Сахалинск")
        dtTU.Rows.Add("65", "Уральское ГУ Банка России (Свердловская область)")
        dtTU.Rows.Add("66", "Отделение Смоленск")
        dtTU.Rows.Add("67", "Отделение Севастополь")
        dtTU.Rows.Add("68", "Отделение Тамбов")
        dtTU.Rows.Add("69", "Отделение Томск")
        dtTU.Rows.Add("70", "Отделение Тула")
        dtTU.Rows.Add("71", "Отделение Тюмень")
        dtTU.Rows.Add("73", "Отделение Ульяновск")
        dtTU.Rows.Add("75", "Отделение Челябинск")
        dtTU.Rows.Add("76", "Отделение Чита")
        dtTU.Rows.Add("77", "Отделение Анадырь (Чукотский АО)")
        dtTU.Rows.Add("78", "Отделение Ярославль")
        dtTU.Rows.Add("79", "Отделение НБ Республика Адыгея")
        dtTU.Rows.Add("80", "Отделение НБ Республика Башкортостан")
        dtTU.Rows.Add("81", "Отделение - НБ Республика Бурятия Банка России")
        dtTU.Rows.Add("82", "Отделение - НБ Республика Дагестан")
        dtTU.Rows.Add("83", "Отделение - НБ Кабардино-Балкарская Республика")
        dtTU.Rows.Add("84", "Отделение - НБ Республика Алтай Банка России")
        dtTU.Rows.Add("85", "Отделение - НБ Республика Калмыкия")
        dtTU.Rows.Add("86", "Отделение - НБ Республика Карелия")
        dtTU.Rows.Add("87", "Отделение - НБ Республика Коми")
        dtTU.Rows.Add("88", "Отделение - НБ Республика Марий Эл")
        dtTU.Rows.Add("89", "Отделение - НБ Республика Мордовия")
        dtTU.Rows.Add("90", "Отделение - НБ Республика Северная Осетия-Алания")
        dtTU.Rows.Add("91", "Отделение - НБ Карачаево-Черкесская Республика")
        dtTU.Rows.Add("92", "Отделение - НБ Республика Татарстан")
        dtTU.Rows.Add("93", "Отделение - НБ Республика Тыва Банка России")
        dtTU.Rows.Add("94", "Отделение - НБ Удмуртская Республика")
        dtTU.Rows.Add("95", "Отделение - НБ Республика Хакасия Банка России")
        dtTU.Rows.Add("96", "Отделение - НБ Чеченская Республика")
        dtTU.Rows.Add("97", "Отделение - НБ Чувашская Республика")
        dtTU.Rows.Add("98", "Отделение - НБ Республика Саха (Якутия)")
        dtTU.Rows.Add("99", "Отделение Биробиджан")
        Return dtTU
    End Function

    ''' <summary>
    ''' Fills DS from IN_PART_SELECT for the current bank and resident, then appends each row's
    ''' NAMEP to the combo. Items already in the combo are kept, so a second call without clearing
    ''' it adds the names again. Returns 0 on success and 16 after showing an error.
    ''' </summary>
    Public Function InPartnerRead(ByRef Cmb As ComboBox, ByRef DS As DataSet) As Integer
        Dim i As Integer

        Try
            Dim DA1 As New SqlClient.SqlDataAdapter("EXECUTE IN_PART_SELECT @BANK_ID = " & gBANK_ID.ToString() & ", @RESIDENT_ID = " & CStr(CurrentID.RESIDENT_ID), gConString)
            ' DS is passed by reference and reused, so old rows are cleared before Fill adds the
            ' new result.
            DS.Clear()
            DA1.SelectCommand.CommandTimeout = gCommandTimeout


            DA1.Fill(DS)

            If DS.Tables(0).Rows.Count > 0 Then


                For i = 0 To DS.Tables(0).Rows.Count - 1

                    Cmb.Items.Add(DS.Tables(0).Rows(i)("NAMEP"))


                Next i

            End If

            InPartnerRead = 0

        Catch ex As Exception
            InPartnerRead = 16
            MsgError("Ошибка чтения информации из таблицы  IN_PART." & vbCrLf & ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns True only when DOGOVOR_SELECT_NO_UK returns at least one row for the given resident
    ''' and contract. An empty result and a failed query (after its error message) both leave the
    ''' default False.
    ''' </summary>
    Public Function IsDOGOVOR_NO_UK(ByVal RESIDENT_ID As String, ByVal DOG_ID As String) As Boolean
        Dim DS As DataSet
        Dim sSelect As String
        Dim DA As SqlClient.SqlDataAdapter

        DS = New DataSet
        sSelect = "" : IsDOGOVOR_NO_UK = False

        Try

            sSelect = "EXECUTE DOGOVOR_SELECT_NO_UK " & _
                      " @BANK_ID     = " & gBANK_ID.ToString() & _
                      ", @RESIDENT_ID = @RESIDENT_ID" & _
                      ", @DOG_ID      = @DOG_ID"

            DA = New SqlClient.SqlDataAdapter(sSelect, gConString)
            ' Nothing is sent as an empty string, so the procedure always receives a value for
            ' both parameters.
            DA.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", If(RESIDENT_ID, ""))
            DA.SelectCommand.Parameters.AddWithValue("@DOG_ID", If(DOG_ID, ""))
            DA.SelectCommand.CommandTimeout = gCommandTimeout

            DA.Fill(DS)

            If DS.Tables(0).Rows.Count > 0 Then
                IsDOGOVOR_NO_UK = True
            End If

        Catch ex As Exception

            MsgError("Ошибка чтения информации из таблицы DOGOVOR." & vbCrLf & ex.ToString, "Сообщение об ошибке")

        Finally
            gConString.Close()
        End Try


    End Function

    ''' <summary>
    ''' Binds the combo to residents (value RESIDENT_ID, text NAMER_FOR_LIST) and rebuilds the
    ''' module array aCmbRESIDENT_ID. When _group_id equals the current group, the main form's combo
    ''' table is reused; otherwise RESIDENTS_SELECT is queried. With the default -1 (and any value
    ''' of 0 or below), GROUP_ID is sent as DBNull. Returns False only when the query fails.
    ''' </summary>
    Public Function Read_Residents_2(ByRef cmb As ComboBox, Optional _group_id As Integer = -1, Optional AddAllElement As Boolean = False, Optional SelectCurResident As Boolean = True) As Boolean

        Dim dt As DataTable
        If _group_id <> CurrentID.GROUP_ID Then
            Dim cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.RESIDENTS_SELECT", CommandType.StoredProcedure)
            With cmd.Parameters
                .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
                .AddWithValue("@GROUP_ID", If(_group_id > 0, _group_id, Convert.DBNull.Value))
                .AddWithValue("@NSET", BCCAS.Current.User.NSet)
            End With
            With BCCAS.Security.Sql.ExecuteQuery(cmd)
                If .Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
                    BCCAS.Message.Error("Ошибка чтения информации Клиентов Банка.", .Error, "")
                    Return False
                Else
                    dt = .DT
                End If
            End With
        Else
            ' Copy() gives this combo its own table, so inserting the "< все >" row below cannot
            ' change the main form's resident list.
            dt = CType(FFrmMain.cmbResidents.DataSource, DataTable).Copy()
        End If
        If AddAllElement Then
            Dim newRow As DataRow = dt.NewRow()
            newRow("RESIDENT_ID") = 0
            newRow("NAMER_FOR_LIST") = "< все >"
            ' The placeholder goes at position 0 with RESIDENT_ID 0, so a selected value of 0
            ' means "all".
            dt.Rows.InsertAt(newRow, 0)
        End If
        With cmb
            .ValueMember = "RESIDENT_ID"
            .DisplayMember = "NAMER_FOR_LIST"
            .DataSource = dt
            If SelectCurResident Then
                ' If the current resident is not in the list, this assignment does not select any
                ' row in the bound data.
                .SelectedValue = CurrentID.RESIDENT_ID
            Else
                .SelectedIndex = If(.Items.Count > 0, 0, -1)
            End If
        End With
        ' With the "all" row, the upper bound is Count-1. For example, 3 residents plus the
        ' placeholder give 4 rows and indices 0..3. Slots 1..3 are filled and slot 0 stays 0, so
        ' indices line up with combo positions. Without it, 3 rows give indices 0..3, slots 0..2
        ' are filled and slot 3 stays 0.
        ReDim aCmbRESIDENT_ID(If(AddAllElement, dt.Rows.Count - 1, dt.Rows.Count))
        For k = If(AddAllElement, 1, 0) To dt.Rows.Count - 1
            aCmbRESIDENT_ID(k) = CType(dt.Rows(k)("RESIDENT_ID"), Integer)
        Next
        Read_Residents_2 = True

    End Function

    ''' <summary>
    ''' Holds the single search window reused by ShowGlobalSearch.
    ''' </summary>
    Public FFrmSearch As FrmGlobalSearch

    ''' <summary>
    ''' Creates and shows the search window on first use. Later calls restore it if minimized, point
    ''' it at the new document with SetCurrentDocument, and focus it, so only one instance is kept
    ''' in FFrmSearch.
    ''' </summary>
    Public Sub ShowGlobalSearch(docSearch As MDIForm)
        If FFrmSearch Is Nothing Then
            FFrmSearch = New FrmGlobalSearch(docSearch, CurrentID.GROUP_ID, 0)
            FFrmSearch.Show()
        Else
            If FFrmSearch.WindowState = FormWindowState.Minimized Then
                FFrmSearch.WindowState = FormWindowState.Normal
            End If
            FFrmSearch.SetCurrentDocument(docSearch, CurrentID.GROUP_ID, 0)
            FFrmSearch.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Any exception raised while reading the clipboard is swallowed and returns "", so callers
    ''' cannot tell a failure from an empty clipboard.
    ''' </summary>
    Public Function GetClipboardText() As String
        Try
            Return Clipboard.GetText()
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Converts a 1-based column number to letters in bijective base 26 (no zero digit), building
    ''' the string right to left. For 28: (28-1) Mod 26 = 1 gives "B", then d = 1; (1-1) Mod 26 = 0
    ''' gives "A", then d = 0, so the result is "AB". Numbers of 0 or below return "".
    ''' </summary>
    Public Function GetExcelColNameByColNumber(iCol As Long) As String
        Dim fn_return As String = ""
        Dim d As Long

        While iCol > 0
            d = Int((iCol - 1) / 26)
            fn_return = Chr(((iCol - 1) Mod 26) + Asc("A")) & fn_return
            iCol = d
        End While

        Return fn_return
    End Function

    ''' <summary>
    ''' Runs the archiver's "l" (list) command on the archive and returns its file names through
    ''' listFileNames, with the raw console output in arjProtocolText. Both out values are reset
    ''' first, so callers see an empty list on any early failure. Returns False on process errors,
    ''' on an unrecognised listing or on a count mismatch, showing a message only for exceptions.
    ''' </summary>
    Public Function GetArchiveFileNames(arjArchiveFullName As String, ByRef listFileNames As List(Of String), ByRef arjProtocolText As String) As Boolean
        Dim filePath As String = BCCAS.Configuration.StartupPath + "\ARJ32.EXE"

        arjProtocolText = ""
        listFileNames = New List(Of String)

        Try

            Using p As New Process

                With p.StartInfo
                    .FileName = filePath
                    .WorkingDirectory = BCCAS.Configuration.StartupPath
                    ' The console output is decoded with code page 866 so that Cyrillic text in
                    ' the protocol reads correctly.
                    .StandardOutputEncoding = Encoding.GetEncoding(866)
                    .Arguments = String.Format("l ""{0}""", arjArchiveFullName)
                    .WindowStyle = ProcessWindowStyle.Hidden
                    .CreateNoWindow = True
                    .UseShellExecute = False
                    .RedirectStandardOutput = True
                End With

                p.Start()

                ' All output is read before waiting for exit. Waiting first could block for good
                ' if the child fills the redirected output buffer.
                arjProtocolText = p.StandardOutput.ReadToEnd()

                ' The timeout is 5 * 60 * 1000 = 300000 ms. A timeout or a non-zero exit code
                ' raises an exception that the Catch below reports.
                If p.WaitForExit(5 * 60 * 1000) Then
                    If p.ExitCode <> 0 Then
                        Throw New Exception("Приложение ARJ32.EXE при завершении вернуло код " & p.ExitCode & "." + vbNewLine + vbNewLine + arjProtocolText)
                    End If
                Else
                    Throw New Exception("Приложение ARJ32.EXE не ответило в течение 5 минут.")
                End If

                p.Close()

            End Using
            Dim index, index2 As Integer
            Dim fileName As String
            Dim rows As New List(Of String)
            ' Empty lines are dropped, so every remaining row has at least one character and
            ' fileName(0) below cannot go out of range.
            rows = arjProtocolText.Split(New String() {vbNewLine}, StringSplitOptions.RemoveEmptyEntries).ToList()
            ' The listing header is the first line that contains "Filename" and also "Original" or
            ' "Compressed" after its start. Without such a line the output is treated as
            ' unrecognised.
            index = rows.FindIndex(Function(row) row.IndexOf("Filename") > -1 AndAlso (row.IndexOf("Original") > 0 Or row.IndexOf("Compressed") > 0))
            If index < 0 Then
                Return False
            End If

            ' Data lines run from after the header to the second-to-last line, since the last line
            ' is the summary. Lines starting with a space or "-" (separators and continuation
            ' lines) are skipped. A name is the text before its first space.
            For index2 = index + 1 To rows.Count - 2
                fileName = rows(index2)
                If fileName(0) <> " " AndAlso fileName(0) <> "-" Then
                    listFileNames.Add(If(fileName.IndexOf(" ") = -1, fileName, fileName.Substring(0, fileName.IndexOf(" "))))
                End If
            Next

            ' When the summary line contains "files", the number before it must equal the number
            ' of names collected; for example "  3 files" needs exactly 3 names. Text that does
            ' not convert to a number throws and ends in the Catch. A summary without "files"
            ' skips this check.
            fileName = rows(rows.Count - 1)
            If fileName.IndexOf("files") > -1 Then
                index2 = fileName.Substring(0, fileName.IndexOf("files")).Trim()
                If index2 <> listFileNames.Count Then
                    Return False
                End If
            End If
            Return True
        Catch ex As Exception
            Message.Error("Ошибка при проверке списка файлов в архиве.", "Путь к модулю ARJ32: " & filePath & vbNewLine & "Архивный файл: " & arjArchiveFullName & vbNewLine &
                          "Возможно, ошибка вызвана блокировкой процесса антивирусной программой. В этом случае добавьте модули АСВКБ и ARJ32.EXE в список исключений.", ex, "Проверка архивного файла")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Runs the archiver's "J" command with the target path first and the source second, waiting up
    ''' to five minutes. It returns True only on exit code 0 and shows an error message otherwise.
    ''' </summary>
    Public Function ArchiveFileConversion(arjArchiveFullNameTo As String, arjArchiveFullNameFrom As String) As Boolean
        Dim filePath As String = BCCAS.Configuration.StartupPath + "\ARJ32.EXE"

        Try
            ' The target is removed first so the command starts without an existing file.
            ' File.Delete does not fail when the file is absent, but it does fail on a bad
            ' directory or a locked file, which stops the conversion.
            File.Delete(arjArchiveFullNameTo)
        Catch ex As Exception
            Message.Error("Ошибка при предварительном удалении архивного файла" + vbNewLine + arjArchiveFullNameTo & ".", "Архивный файл не сформирован.", ex, "Предварительное удаление архивного файла")
            Return False
        End Try

        Try
            Using p As New Process

                With p.StartInfo
                    .FileName = filePath
                    .WorkingDirectory = BCCAS.Configuration.StartupPath
                    .StandardOutputEncoding = Encoding.GetEncoding(866)
                    .Arguments = String.Format("J ""{0}"" ""{1}""", arjArchiveFullNameTo, arjArchiveFullNameFrom)
                    .WindowStyle = ProcessWindowStyle.Hidden
                    .CreateNoWindow = True
                    .UseShellExecute = False
                    .RedirectStandardOutput = True
                End With

                p.Start()

                Dim output = p.StandardOutput.ReadToEnd()

                If p.WaitForExit(5 * 60 * 1000) Then
                    If p.ExitCode <> 0 Then
                        Throw New Exception("Приложение ARJ32.EXE при завершении вернуло код " & p.ExitCode & "." + vbNewLine + vbNewLine + output)
                    End If
                Else
                    Throw New Exception("Приложение ARJ32.EXE не ответило в течение 5 минут.")
                End If

                p.Close()

            End Using
            Return True
        Catch ex As Exception
            Message.Error("Ошибка при преобразовании архивного файла" + vbNewLine + arjArchiveFullNameFrom + vbNewLine + "в файл" + vbNewLine + arjArchiveFullNameTo + vbNewLine + vbNewLine, "Возможно, ошибка вызвана блокировкой процесса антивирусной программой. В этом случае добавьте модули АСВКБ и ARJ32.EXE в список исключений.", ex, "Преобразование архивного файла")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Returns the trimmed PATH of the first row from TUNER_PATH_SELECT_BY_NAME for the current
    ''' bank, user and name. It returns "" when there are no rows, when PATH is DBNull, or after a
    ''' read error.
    ''' </summary>
    Public Function GetPath(PathName As String) As String
        Dim DA1 As New SqlClient.SqlDataAdapter
        Dim DS1 As New DataSet
        Dim sSelect As String

        sSelect = ""
        GetPath = ""

        Try
            sSelect = "EXECUTE TUNER_PATH_SELECT_BY_NAME  " & _
                      " @BANK_ID       = " & gBANK_ID.ToString() & ", " & _
                      "   @UID           = " & CStr(BCCAS.Current.User.UID) & ", " & _
                      "   @NAME          = @NAME, " & _
                      "   @PATH          = ''"

            Dim DA As New SqlClient.SqlDataAdapter(sSelect, gConString)
            DA.SelectCommand.Parameters.AddWithValue("@NAME", If(PathName, ""))
            DA.SelectCommand.CommandTimeout = gCommandTimeout

            DA.Fill(DS1)

            If DS1.Tables(0).Rows.Count > 0 Then

                If Not Convert.IsDBNull(DS1.Tables(0).Rows(0)("PATH")) Then GetPath = DS1.Tables(0).Rows(0)("PATH").ToString().Trim()

            End If

        Catch ex As Exception

            MsgError("Ошибка чтения информации из таблицы TUNER_PATH." & vbCrLf & ex.ToString, "Сообщение об ошибке")

        Finally
            gConString.Close()
        End Try


    End Function

    ''' <summary>
    ''' Saves a named path through TUNER_PATH_SAVE; AllBanks sends BANK_ID 0 instead of the current
    ''' bank. The procedure's RC decides the result: 0 gives True, 10 and 20 show their own
    ''' messages, and any other code returns False without a message.
    ''' </summary>
    Public Function SetPath(ByVal AllBanks As Boolean, ByVal sP_NAME As String, ByVal sP_VALUE As String) As Boolean
        Dim DS As DataSet
        Dim sSelect As String
        Dim DA As SqlClient.SqlDataAdapter


        DS = New DataSet
        SetPath = False

        Try
            ' Запрос SQL
            sSelect = "EXECUTE TUNER_PATH_SAVE   @BANK_ID =  " & IIf(AllBanks, "0", gBANK_ID.ToString()) & ", " & _
                      "   @UID     =  " & BCCAS.Current.User.UID.ToString() & ", " & _
                      "   @NAME    = @NAME, " & _
                      "   @PATH    = @PATH, " & _
                      "   @RC" & vbTab & "   = 0"
            DA = New SqlClient.SqlDataAdapter(sSelect, gConString)
            DA.SelectCommand.Parameters.AddWithValue("@NAME", If(sP_NAME, ""))
            DA.SelectCommand.Parameters.AddWithValue("@PATH", If(sP_VALUE, ""))
            DA.SelectCommand.CommandTimeout = gCommandTimeout

            DA.Fill(DS)

            Dim RC As Integer

            ' Reads RC from the first row. If no row comes back, the exception goes to the generic
            ' save error in the Catch.
            RC = Convert.ToInt32(DS.Tables(0).Rows(0)("RC"))

            Select Case RC
                Case 0
                    SetPath = True
                Case 10
                    MsgError("Ошибка при изменении значения настроечного параметра:" & sP_NAME, "Сохранение параметра в таблице TUNER_PATH.")
                    Exit Function
                Case 20
                    MsgError("Ошибка при добавлении значения настроечного параметра: " & sP_NAME, "Сохранение параметра в таблице TUNER_PATH.")
                    Exit Function
            End Select
        Catch ex As Exception
            MsgError("Ошибка при при изменении значения настроечного параметра: " & sP_NAME, "Сохранение параметра в таблице TUNER_PATH.")
        Finally
            gConString.Close()
        End Try


    End Function

    ''' <summary>
    ''' Returns {start, end} of the reporting period that contains gBaseDate, formatted dd.MM.yyyy.
    ''' Both stay "" when there is no match or the query fails.
    ''' </summary>
    Public Function F664GetCurPeriod() As String()
        Dim resPeriod() As String = New String() {"", ""}
        Dim cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.F664_GET_PERIODS", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        With BCCAS.Security.Sql.ExecuteQuery(cmd)
            If .Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
                BCCAS.Message.Error("Произошла ошибка при считывании информации из базы данных.", .Error, "Определение текущего отчётного периода.")
            Else
                If .DT.Rows.Count > 0 Then
                    ' A row matches from D_BEG up to D_REPORT, but the end returned is D_END. For
                    ' example, with D_BEG 01.01, D_END 31.03, D_REPORT 15.04 and a base date of
                    ' 10.04, the result is 01.01 to 31.03. The first matching row in query order
                    ' wins.
                    Dim row As DataRow = .DT.Rows.Cast(Of DataRow)().FirstOrDefault(Function(r) DirectCast(r("D_BEG"), Date) <= gBaseDate And DirectCast(r("D_REPORT"), Date) >= gBaseDate)
                    If Not row Is Nothing Then
                        resPeriod(0) = Format(row("D_BEG"), "dd.MM.yyyy")
                        resPeriod(1) = Format(row("D_END"), "dd.MM.yyyy")
                    End If
                End If
            End If
        End With
        Return resPeriod
    End Function

End Module
