' Lets a user pick a group, a resident, a date and the kinds of records wanted, lists matching
' records from the stored procedure PS_SELECT_CLOSE_MOD, and exports the rows chosen in the grid
' as PDF files into a folder, adding a text protocol that lists the files made. On load, hand-mode
' settings are read from a private ini file and auto-mode settings from TUNER_PS_BY_DATE. The
' groups combo is then filled, which cascades to the residents combo, and the grid is loaded. Each
' successful grid load stores the filter through SaveParam, and printing is refused while
' ChangeFilter sees a different filter on screen. Both combos hold "< все >" at index 0, so
' dataset rows are always read at SelectedIndex - 1. The two check boxes are encoded as PS_TYPE
' "0" (both), "1" (modification only) or "2" (anything else) in the ini file, the database and the
' query alike.
Imports BCCAS

Public Class FrmOTCHET_PS_BY_DATE

#Region "Member Vars"

    Private ts As New DataGridTableStyle
    Private tsColumnsCount As Integer = 0
    'searching parameters
    Private Old_GROUP_ID As String = ""
    Private Old_RESIDENT_ID As String = ""
    Private Old_PS_MOD As String = ""
    Private Old_PS_CLOSE As String = ""
    Private Old_Date As String = ""

    ''' <summary>
    ''' Rows behind the residents and groups combos; combo item i maps to table row i - 1 because of
    ''' the leading "&lt; все &gt;" item.
    ''' </summary>
    Private DS_Residents As New DataSet
    Private DS_Groups As New DataSet

    Private sResidents As String = ""
    Private sTYPE_PS As String = ""

    Private sN_PS_BEG As String = ""
    Private sN_PS_END As String = ""
    Private sD_KONTR_C As String = ""
    Private sD_KONTR_PO As String = ""
    Private sD_CLOSE_C As String = ""
    Private sD_CLOSE_PO As String = ""
    Private sD_OFORM_PEREVOD_BEG As String = ""
    Private sD_OFORM_PEREVOD_END As String = ""
    Private sD_PS_MOD_BEG As String = ""
    Private sD_PS_MOD_END As String = ""

    ''' <summary>
    ''' Row count of the last grid load; it decides whether btnView is enabled.
    ''' </summary>
    Private Count As Integer = 0

    ''' <summary>
    ''' Set by MakeFiles, always ending in a backslash, and read by GetFileName and PrintDoc, so it
    ''' must be set before any document is printed.
    ''' </summary>
    Private FilePath As String = "" 'Путь к папке, для сохранения файлов УК и протокола"

    'Для Protokol
    Private remLastProtokolFileName As String = ""

#End Region

    ''' <summary>
    ''' Order matters here: the date and the hand-mode check boxes must be set before FillGrid,
    ''' because FillGrid sends both to the query.
    ''' </summary>
    Private Sub FrmOTCHET_PS_BY_DATE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        TabMode.SelectedTab = TabHand
        TabNotVisible.Dispose()

        ' The date box starts at the global base date in dd.MM.yyyy, the same format BtnClear
        ' restores.
        tbDate.Text = Format(gBaseDate, "dd.MM.yyyy")

        dtTimeStart.Value = Date.Now
        dtTimeStart.Enabled = False

        '--Ручной режим
        ReadTunerHandMode()
        '--Автоматичский режим
        lbD_LAST_TIME.Text = "Отчёт в автоматическом режиме не формировался"
        ReadTunerAutoMode()

        '----------------------Groups-----------------------
        Dim nRes As Integer = 0
        cmbGroups.Items.Clear()
        DS_Groups.Clear()
        ' "< все >" goes in before Read_Groups appends the database groups, which is why group
        ' rows start at combo index 1.
        cmbGroups.Items.Add("< все >")
        nRes = Read_Groups(cmbGroups, DS_Groups)

        ' Setting the index raises SelectedIndexChanged, which runs FillResidents, so the
        ' residents combo is filled before FillGrid reads it.
        cmbGroups.SelectedIndex = 0

        FillGrid()

        SetLabelsBold(Me)
    End Sub

    ''' <summary>
    ''' Only the first row returned for this bank is used. Each column is applied only when it is
    ''' not null, so missing values leave the designer state of the controls.
    ''' </summary>
    Private Sub ReadTunerAutoMode()
        Dim DS_TUNER As New DataSet

        Try
            Dim da As New SqlClient.SqlDataAdapter("EXECUTE TUNER_PS_BY_DATE_SELECT  @BANK_ID      = " & gBANK_ID.ToString, gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DS_TUNER)
            If DS_TUNER.Tables(0).Rows.Count > 0 Then
                If Not IsDBNull(DS_TUNER.Tables(0).Rows(0).Item("TIME")) Then
                    ' Checking the box raises CheckedChanged, which enables dtTimeStart before its
                    ' value is set.
                    ChkTimeRun.Checked = True
                    dtTimeStart.Value = DS_TUNER.Tables(0).Rows(0).Item("TIME")
                End If
                If Not IsDBNull(DS_TUNER.Tables(0).Rows(0).Item("D_LAST_PRINT")) Then
                    lbD_LAST_TIME.Text = "Последнее успешное формирование отчёта в автоматическом режиме: " & Format(DS_TUNER.Tables(0).Rows(0).Item("D_LAST_PRINT"), "dd.MM.yyyy HH:mm:ss")
                End If
                If Not IsDBNull(DS_TUNER.Tables(0).Rows(0).Item("PS_TYPE")) Then
                    ' Values other than "0", "1" and "2" leave both auto check boxes untouched.
                    Select Case DS_TUNER.Tables(0).Rows(0).Item("PS_TYPE").ToString.Trim
                        Case "0"
                            chkPS_MOD_AUTO.Checked = True
                            chkPS_CLOSE_AUTO.Checked = True
                        Case "1"
                            chkPS_MOD_AUTO.Checked = True
                            chkPS_CLOSE_AUTO.Checked = False
                        Case "2"
                            chkPS_MOD_AUTO.Checked = False
                            chkPS_CLOSE_AUTO.Checked = True
                    End Select
                End If
                If Not IsDBNull(DS_TUNER.Tables(0).Rows(0).Item("PATH")) Then
                    tbPathToFile_AUTO.Text = DS_TUNER.Tables(0).Rows(0).Item("PATH").ToString.Trim
                End If

            End If
        Catch ex As Exception
            Message.Error("Ошибка при чтение информации из настроечной таблицы отчётов." + Chr(13) + Chr(10) + ex.Message.ToString, "Сообщение об ошибке")
        Finally
            ' The shared connection is closed whether the read succeeded or not.
            gConString.Close()
        End Try
    End Sub
    ''' <summary>
    ''' A failed or empty ini read leaves sTmp empty, so the controls keep their designer values.
    ''' </summary>
    Private Sub ReadTunerHandMode()
        Dim sTmp As String = ""

        '-- PS_TYPE
        sTmp = ""
        ' Errors from the ini read are ignored only around this single call and are switched back
        ' on right after it.
        On Error Resume Next
        sTmp = GetPrivateIni(gAppName, "OTCHET_PS_BY_DATE_PS_TYPE_HAND", gBCCASSETFileName)
        On Error GoTo 0
        If sTmp.Trim.Length > 0 Then
            Select Case sTmp.Trim
                Case "0"
                    chkPS_MOD_HAND.Checked = True
                    chkPS_CLOSE_HAND.Checked = True
                Case "1"
                    chkPS_MOD_HAND.Checked = True
                    chkPS_CLOSE_HAND.Checked = False
                Case "2"
                    chkPS_MOD_HAND.Checked = False
                    chkPS_CLOSE_HAND.Checked = True
            End Select
        End If
        '-- PATH
        sTmp = ""
        On Error Resume Next
        sTmp = GetPrivateIni(gAppName, "OTCHET_PS_BY_DATE_PATH_HAND", gBCCASSETFileName)
        On Error GoTo 0
        If sTmp.Trim.Length > 0 Then
            tbPathToFile_HAND.Text = sTmp.Trim
        End If

    End Sub
    ''' <summary>
    ''' The "NULL" defaults are spliced into the SQL text as written, so the procedure gets SQL NULL
    ''' for any filter DefParam does not fill.
    ''' </summary>
    Private Sub FillGrid()
        Dim DS_PS As New DataSet

        Dim PS_TYPE As String = ""
        Dim RESIDENT_ID As String = "NULL"
        Dim GROUP_ID As String = "NULL"
        Cursor.Current = Cursors.WaitCursor

        DefParam(GROUP_ID, RESIDENT_ID, PS_TYPE)
        Try
            Dim da As New SqlClient.SqlDataAdapter("EXECUTE PS_SELECT_CLOSE_MOD  @BANK_ID         =  " & gBANK_ID.ToString & _
                                                    ",  @GROUP_ID        =  " & GROUP_ID & _
                                                    ",  @RESIDENT_ID     =  " & RESIDENT_ID & _
                                                    ",  @PS_TYPE         =  " & PS_TYPE & _
                                                    ",  @DATE            =  " & FormatDateForSQL(tbDate.Text.Trim), gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DS_PS)
            If Not DS_PS Is Nothing Then
                ' The grid is rebound to the first result table of the procedure.
                gridPS.UpdateDataSource(DS_PS.Tables(0))
            End If
            Count = DS_PS.Tables(0).Rows.Count
            If Count > 0 Then
                btnView.Enabled = True
            Else
                btnView.Enabled = False
            End If

            ' The filter is stored only after a successful load, so a failed query keeps the
            ' previous snapshot and the print guard still compares against the data actually
            ' shown.
            SaveParam()

        Catch ex As Exception
            Message.Error("Ошибка при выполнении хранимой процедуры PS_SELECT_CLOSE_MOD." + Chr(13) + Chr(10) + ex.ToString, Me.Text)
        Finally
            ' The shared connection is closed and the cursor restored on success and on failure
            ' alike.
            gConString.Close()
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' A chosen resident wins over the group: the group id is sent only when the resident is "&lt;
    ''' все &gt;", and neither is set when the resident text is empty. For example, resident combo
    ''' index 3 reads DS_Residents row 2.
    ''' </summary>
    Public Sub DefParam(ByRef GROUP_IDForRep As String, ByRef RESIDENT_IDForRep As String, ByRef PS_TYPE As String)

        If cmbResidents.Text.Trim.Length <> 0 Then
            If cmbResidents.Text <> "< все >" Then
                RESIDENT_IDForRep = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString.Trim
            Else
                If cmbGroups.Text <> "< все >" Then
                    GROUP_IDForRep = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1)("GROUP_ID").ToString.Trim
                End If
            End If
        End If
        ' The two check boxes are mapped to PS_TYPE; when neither is checked the value falls
        ' through to "2".
        If chkPS_MOD_HAND.Checked And chkPS_CLOSE_HAND.Checked Then
            PS_TYPE = "0"
        ElseIf chkPS_MOD_HAND.Checked And Not chkPS_CLOSE_HAND.Checked Then
            PS_TYPE = "1"
        Else
            PS_TYPE = "2"
        End If
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub BtnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFilter.Click
        ' The query runs only after the hand-mode inputs pass validation.
        If Check_HAND() Then FillGrid()
    End Sub

    ''' <summary>
    ''' Returns True only when the resident text is not empty, at least one check box is set and the
    ''' date is given. Otherwise it shows a message, switches to the hand tab and focuses the first
    ''' control that failed.
    ''' </summary>
    Private Function Check_HAND() As Boolean
        Check_HAND = False
        If cmbResidents.Text.Trim.Length = 0 Then
            Message.Information("Отсутствует Клиент банка.", Text)
            TabMode.SelectedTab = TabHand
            cmbResidents.Focus()
        ElseIf Not chkPS_MOD_HAND.Checked And Not chkPS_CLOSE_HAND.Checked Then
            Message.Information("Отсутствует условие отбора информации по УК.", Text)
            TabMode.SelectedTab = TabHand
            chkPS_MOD_HAND.Focus()
        ElseIf tbDate.Text.Trim.Length = 0 Then
            Message.Information("Отсутствует дата внесения изменения/снятия с учёта УК.", Text)
            TabMode.SelectedTab = TabHand
            tbDate.Focus()
        Else
            Check_HAND = True
        End If
    End Function
    ''' <summary>
    ''' Besides checking the inputs, this creates the auto folder when it is missing. If creation
    ''' throws, control jumps to lExit, past the assignment, so the function returns False.
    ''' </summary>
    Private Function Check_AUTO() As Boolean
        Check_AUTO = False
        If Not chkPS_MOD_AUTO.Checked And Not chkPS_CLOSE_AUTO.Checked Then
            Message.Information("Отсутствует условие отбора информации по УК.", Text)
            TabMode.SelectedTab = TabAuto
            chkPS_MOD_AUTO.Focus()
        ElseIf tbPathToFile_AUTO.Text.Trim.Length = 0 Then
            Beep()
            Message.Information("Укажите путь к каталогу с файлами.", Text)
            TabMode.SelectedTab = TabAuto
            tbPathToFile_AUTO.Focus()
        Else
            Try
                Dim DirectoryOTDEL As String = tbPathToFile_AUTO.Text.Trim
                If Not System.IO.Directory.Exists(DirectoryOTDEL) Then
                    System.IO.Directory.CreateDirectory(DirectoryOTDEL)
                End If
            Catch ex As Exception
                Message.Information("Неверный путь к каталогу с файлами.", Text)
                TabMode.SelectedTab = TabAuto
                tbPathToFile_AUTO.Focus()
                GoTo lExit
            End Try
            Check_AUTO = True
        End If
lExit:
    End Function

    Private Sub BtnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        ' Resetting the group raises SelectedIndexChanged, which rebuilds the residents list
        ' before its index is reset on the next line.
        cmbGroups.SelectedIndex = 0
        cmbResidents.SelectedIndex = 0
        chkPS_MOD_HAND.Checked = True
        chkPS_CLOSE_HAND.Checked = True
        tbDate.Text = Format(gBaseDate, "dd.MM.yyyy")
        FillGrid()
    End Sub



    ''' <summary>
    ''' The filter check makes sure the chosen rows belong to the filter now on screen, not to one
    ''' edited since the last Apply.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        'проверка изменения фильтра
        If ChangeFilter() Then
            Message.Warning("Были изменены условия отбора информации. Необходимо применить условия отбора.", Me.Text)
            TabMode.SelectedTab = TabHand
            BtnFilter.Focus()
            Exit Sub
        End If
        ' Hand-mode settings are saved to the ini file only when MakeFiles returns True, that is,
        ' after the user confirmed and the export loop ran.
        If MakeFiles() Then SaveTunerHandMode()
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Saves the auto-mode settings: the time is sent as a quoted 'yyyyMMdd HH:mm:ss' literal, or
    ''' as NULL when the time box is off, and the type uses the same 0/1/2 encoding as the hand
    ''' mode.
    ''' </summary>
    Private Sub SaveTunerAutoMode()

        Dim DS_PS As New DataSet
        Dim Result As Integer

        Dim stime As String
        If Not ChkTimeRun.Checked Then
            stime = "NULL"
        Else
            stime = "'" & Format(dtTimeStart.Value, "yyyyMMdd HH:mm:ss") & "'"
        End If

        Dim sPS_TYPE As String
        If chkPS_MOD_AUTO.Checked And chkPS_CLOSE_AUTO.Checked Then
            sPS_TYPE = "0"
        ElseIf chkPS_MOD_AUTO.Checked And Not chkPS_CLOSE_AUTO.Checked Then
            sPS_TYPE = "1"
        Else
            sPS_TYPE = "2"
        End If


        Try
            Dim da As New SqlClient.SqlDataAdapter("EXECUTE TUNER_PS_BY_DATE_SAVE_VALUE   @BANK_ID = " & gBANK_ID.ToString & _
                                                  ",    @TIME    = " & stime & _
                                                  ",   @PS_TYPE = " & sPS_TYPE & _
                                                  ",    @PATH    = @PATH" & _
                                                  ",    @RC	   = 0", gConString)
            ' The path is bound as a real parameter, so its text is not spliced into the SQL
            ' string.
            da.SelectCommand.Parameters.AddWithValue("@PATH", tbPathToFile_AUTO.Text.Trim)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DS_PS)
            ' The procedure reports its outcome in the RC column of the first row; 10 and 20 are
            ' reported as errors, and any other value counts as saved.
            Result = Convert.ToInt32(DS_PS.Tables(0).Rows(0).Item("RC"))
            Select Case Result
                Case 10
                    Message.Error("Ошибка при изменении значений настроек.", "Сохранение значений настроек в таблице TUNER_PS_BY_DATE")
                Case 20
                    Message.Error("Ошибка при добавлении значений настроек.", "Сохранение значений настроек в таблице TUNER_PS_BY_DATE")
                Case Else
                    Message.Information("Настройки для режима автоматического формирования отчёта сохранены.", Me.Text)
            End Select

        Catch ex As Exception
            Message.Error("Ошибка при сохранении значений настроек.", "Сохранение параметра в таблице TUNER_PS_BY_DATE.")
        Finally
            gConString.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Writes the hand-mode type and path to the ini file. Each write has its own empty handler, so
    ''' a failed type write still lets the path write run, and no failure is reported.
    ''' </summary>
    Private Sub SaveTunerHandMode()
        Dim s As String = ""

        '-- PS_TYPE
        s = ""
        If chkPS_MOD_HAND.Checked And chkPS_CLOSE_HAND.Checked Then
            s = "0"
        ElseIf chkPS_MOD_HAND.Checked And Not chkPS_CLOSE_HAND.Checked Then
            s = "1"
        Else
            s = "2"
        End If

        Try
            SetPrivateIni(gAppName, "OTCHET_PS_BY_DATE_PS_TYPE_HAND", s, gBCCASSETFileName)
        Catch ex As Exception
        End Try

        '-- PATH
        Try
            SetPrivateIni(gAppName, "OTCHET_PS_BY_DATE_PATH_HAND", tbPathToFile_HAND.Text.Trim, gBCCASSETFileName)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub btnSaveTuner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveTuner.Click
        If Check_AUTO() Then SaveTunerAutoMode()
    End Sub
    ''' <summary>
    ''' Returns False when the folder is missing or cannot be created, when no rows are chosen, or
    ''' when the user declines. Otherwise it prints one document per chosen row, writes the protocol
    ''' and returns True, even when the protocol could not be written.
    ''' </summary>
    Private Function MakeFiles() As Boolean

        MakeFiles = False

        Dim sPath As String = ""
        If tbPathToFile_HAND.Text.Trim.Length = 0 Then
            Message.Information("Укажите путь к каталогу с файлами.", Me.Text)
            tbPathToFile_HAND.Focus()
            Exit Function
        Else
            Try
                sPath = tbPathToFile_HAND.Text.Trim()
                If Not System.IO.Directory.Exists(sPath) Then
                    System.IO.Directory.CreateDirectory(sPath)
                End If
            Catch ex As Exception
                Message.Information("Неверный путь к каталогу с файлами.", Me.Text)
                tbPathToFile_HAND.Focus()
                Exit Function
            End Try
        End If

        If gridPS.ChosenRowCount = 0 Then
            Message.Information("Не выбраны УК.", Me.Text)
            Exit Function
        Else
            If Message.Question("Выбрано " & gridPS.ChosenRowCount.ToString & " УК.", "Вы действительно хотите продолжить формирование документов?", Me.Text, True) <> Windows.Forms.DialogResult.Yes Then Exit Function
        End If


        ' Adds a trailing backslash if missing, for example "C:\Out" becomes "C:\Out\", so file
        ' names can be appended directly.
        FilePath = IIf(sPath.Substring(sPath.Length - 1, 1) <> "\", sPath + "\", sPath)

        Cursor.Current = Cursors.WaitCursor
        ProgressBar1.Minimum = 0
        ' The bar maximum equals the number of chosen rows, and the loop adds 1 per row, so it
        ' ends full.
        ProgressBar1.Maximum = gridPS.ChosenRowCount
        ProgressBar1.Value = 0

        '---------------------PROTOKOL---------------------
        Dim sDateTimeForPRotokol As String = Format(Date.Now, "dd.MM.yyyy HH:mm:ss")
        Dim sFileProtokolText As String = "=============================================================================================" + Chr(13) + Chr(10) + _
                "Протокол формирования документов от " + sDateTimeForPRotokol + Chr(13) + Chr(10) + Chr(13) + Chr(10)
        Dim pListFiles As New Generic.List(Of String)
        ' PrintDoc appends each full output path to pListFiles, and that list becomes the protocol
        ' contents.
        For Each Row In gridPS.ChosenRows
            ProgressBar1.Value += 1
            PrintDoc(Row.Cells("RESIDENT_ID").FormattedValue, Row.Cells("PS_ID").FormattedValue, Row.Cells("N_PS").FormattedValue, Row.Cells("RES_INN").FormattedValue, pListFiles)
        Next

        ' Only bare file names go into the protocol, since the folder is stated once in its
        ' header.
        For i As Integer = 0 To pListFiles.Count - 1
            pListFiles(i) = IO.Path.GetFileName(pListFiles(i))
        Next

        sFileProtokolText = sFileProtokolText + "В каталоге " + FilePath + " сформировано " + pListFiles.Count.ToString + " файлов" + Chr(13) + Chr(10) + Chr(13) + Chr(10) & _
            IIf(pListFiles.Count > 0, "Список сформированных файлов:" + Chr(13) + Chr(10) + String.Join(Chr(13) + Chr(10), pListFiles) + Chr(13) + Chr(10) + Chr(13) + Chr(10), "") & _
            "============================================================================================="

        Dim fileProtokolName As String = ""
        Try
            ' Colons are not allowed in Windows file names, so the HH:mm:ss part of the stamp
            ' becomes HH_mm_ss.
            fileProtokolName = FilePath + "Протокол формирования файлов УК от " + sDateTimeForPRotokol.Replace(":", "_") + ".txt"
            Dim sw As New System.IO.StreamWriter(fileProtokolName, False, System.Text.Encoding.Default)
            sw.Write(sFileProtokolText)
            sw.Close()
        Catch ex As Exception
            ' A protocol failure is reported but does not stop the export; the empty name then
            ' hides btnProtokol further down.
            Message.Information("Произошла ошибка при формировании файла протокола:" & Chr(13) & Chr(10) & ex.ToString, "")
            fileProtokolName = ""
            Exit Try
        End Try

        ProgressBar1.Value = 0

        '---PROTOKOL
        If fileProtokolName.Length > 0 Then
            remLastProtokolFileName = fileProtokolName
            btnProtokol.Visible = True
            If Message.Question("Формирование документов успешно выполнено.", "Сформирован файл протокола:" & Chr(13) & Chr(10) & fileProtokolName & Chr(13) & Chr(10) + Chr(13) + Chr(10) + "Просмотреть протокол?", Text, True) = DialogResult.Yes Then
                ShowByViewerFromReestr(fileProtokolName, Me.Handle, False)
            End If
        Else
            remLastProtokolFileName = ""
            btnProtokol.Visible = False
            Message.Information("Формирование документов успешно выполнено.", Me.Text)
        End If
        MakeFiles = True
        ' Chosen rows are cleared after export, so a second Print needs a fresh selection.
        gridPS.ChooseAllRows(False)
        Cursor.Current = Cursors.Default
        GC.Collect()
        GC.WaitForPendingFinalizers()
        MakeFiles = True
    End Function
    ''' <summary>
    ''' Scans FilePath for names, without extension, of the form k&lt;INN&gt;-&lt;integer&gt; and
    ''' returns the next number for that INN, or 1 when none exist. For example, with k7701-1.pdf
    ''' and k7701-3.pdf present, and k7702-9.pdf ignored, the result is k7701-4. No extension is
    ''' added here.
    ''' </summary>
    Private Function GetFileName(sINN As String, sN_PS As String) As String
        Dim allWordFiles As Generic.List(Of String)
        Dim i As Integer = 0
        Dim lastNumber As Integer

        '---находим максимальный номер
        allWordFiles = New Generic.List(Of String)(IO.Directory.GetFiles(FilePath))
        For i = 0 To allWordFiles.Count - 1
            allWordFiles(i) = IO.Path.GetFileNameWithoutExtension(allWordFiles(i))
        Next
        ' The text between "k" and the first dash must equal the INN, and everything after that
        ' dash must parse as an integer. DefaultIfEmpty(0) makes the first file for an INN number
        ' 1.
        lastNumber = allWordFiles.Where(Function(filename) filename.Length > 0 AndAlso filename.Substring(0, 1) = "k" AndAlso filename.IndexOf("-") > 0 AndAlso filename.Substring(1, filename.IndexOf("-") - 1) = sINN AndAlso Integer.TryParse(filename.Substring(filename.IndexOf("-") + 1), Nothing)).Select(Function(filename) Integer.Parse(filename.Substring(filename.IndexOf("-") + 1, filename.Length - filename.IndexOf("-") - 1))).DefaultIfEmpty(0).Max() + 1

        Return "k" + sINN + "-" + lastNumber.ToString
    End Function

    ''' <summary>
    ''' Chooses the report by the character at index 19 of N_PS: "5" or "6" prints the credit form
    ''' and anything else the contract form. N_PS must therefore hold at least 20 characters.
    ''' </summary>
    Private Sub PrintDoc(ByVal RESIDENT_ID As String, ByVal PS_ID As String, ByVal N_PS As String, ByVal RES_INN As String, ByRef listFiles As Generic.List(Of String))
        Dim fullFileName As String = ""
        Dim isUK_CONTRACT As Boolean = True

        If N_PS.Substring(19, 1) = "5" Or N_PS.Substring(19, 1) = "6" Then isUK_CONTRACT = False

        ' The unique name is taken from the folder as it is at this moment, so files printed
        ' earlier in the same run raise the next number.
        fullFileName = FilePath + GetFileName(RES_INN.Trim, N_PS.Trim)
        If isUK_CONTRACT Then
            FrmReportViewer.Print_UK_CONTRACT(2, RESIDENT_ID, PS_ID, N_PS, fullFileName, "PDF", 1)
        Else
            FrmReportViewer.Print_UK_CREDIT(2, RESIDENT_ID, PS_ID, N_PS, fullFileName, "PDF", 1)
        End If
        ' The path is added after the report call returns, so the protocol count matches the calls
        ' made.
        listFiles.Add(fullFileName)
    End Sub

    ''' <summary>
    ''' Builds a per-resident folder under the hand-mode path, with invalid file-name characters in
    ''' the name replaced by "_", creates it when absent and returns the folder path ending in a
    ''' backslash.
    ''' </summary>
    Private Function CheckAndCreateDir(ByVal residentName As String) As String
        Dim fileName As String = tbPathToFile_HAND.Text

        fileName = IIf(fileName.Substring(fileName.Length - 1, 1) <> "\", fileName + "\", fileName)

        residentName = RemoveInvalidFileNameSymbols(residentName, "_")

        fileName = fileName + "\" + residentName + "\"

        If Not System.IO.Directory.Exists(fileName) Then
            System.IO.Directory.CreateDirectory(fileName)
        End If

        CheckAndCreateDir = fileName


    End Function
    ''' <summary>
    ''' Rebuilds the same fingerprint that SaveParam stores, using index-based ids and "*" flags,
    ''' and returns True if any part differs from the stored snapshot.
    ''' </summary>
    Private Function ChangeFilter() As Boolean
        Dim GROUP_ID As String = ""
        Dim RESIDENT_ID As String = ""
        Dim PS_MOD As String = ""
        Dim PS_CLOSE As String = ""
        Dim pDate As String = ""
        ChangeFilter = False
        If cmbGroups.SelectedIndex > 0 Then GROUP_ID = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1)("GROUP_ID").ToString
        If cmbResidents.SelectedIndex > 0 Then RESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString
        If chkPS_MOD_HAND.Checked Then PS_MOD = "*"
        If chkPS_CLOSE_HAND.Checked Then PS_CLOSE = "*"
        If tbDate.Text.Trim.Length > 0 Then pDate = tbDate.Text.Trim

        If Old_GROUP_ID <> GROUP_ID Or Old_RESIDENT_ID <> RESIDENT_ID Or Old_PS_MOD <> PS_MOD Or Old_PS_CLOSE <> PS_CLOSE Or Old_Date <> pDate Then ChangeFilter = True
    End Function

    ''' <summary>
    ''' Clears the snapshot and then refills it; it must stay in step with ChangeFilter, or printing
    ''' would be blocked or allowed wrongly.
    ''' </summary>
    Private Sub SaveParam()
        Old_GROUP_ID = ""
        Old_RESIDENT_ID = ""
        Old_PS_MOD = ""
        Old_PS_CLOSE = ""
        Old_Date = ""

        If cmbGroups.SelectedIndex > 0 Then Old_GROUP_ID = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1)("GROUP_ID").ToString
        If cmbResidents.SelectedIndex > 0 Then Old_RESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString
        If chkPS_MOD_HAND.Checked Then Old_PS_MOD = "*"
        If chkPS_CLOSE_HAND.Checked Then Old_PS_CLOSE = "*"
        If tbDate.Text.Trim.Length > 0 Then Old_Date = tbDate.Text.Trim
    End Sub

    ''' <summary>
    ''' Re-reads residents for the selected group, using -1 when the group is "&lt; все &gt;". A
    ''' nonzero result from Read_Residents empties the combo and disables resident search.
    ''' </summary>
    Private Sub FillResidents()
        Dim iGROUP_ID As Integer = -1
        If cmbGroups.SelectedIndex > 0 Then iGROUP_ID = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1)("GROUP_ID")

        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()
        If Read_Residents(cmbResidents, DS_Residents, True, iGROUP_ID) <> 0 Then
            cmbResidents.Items.Clear()
            btnFindResident.Enabled = False
        Else
            cmbResidents.SelectedIndex = 0
            btnFindResident.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Swallows the Enter character at form level.
    ''' </summary>
    Private Sub FrmOTCHET_PS_BY_DATE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control in tab order, as Tab would.
    ''' </summary>
    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub


    Private Sub cmbResidents_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbResidents.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub


    ''' <summary>
    ''' Starts the folder dialog at the typed folder when it exists. The trailing backslash is
    ''' removed before the Dir check, and errors from the check are ignored, so the dialog still
    ''' opens.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser_HAND.Click
        Dim Path As String = tbPathToFile_HAND.Text.Trim
        If Path.Length > 0 Then
            If Path.Substring(Path.Length - 1, 1) = "\" Then Path = Path.Substring(0, Path.Length - 1)
            Try
                If Dir(Path, FileAttribute.Directory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = Path
                End If
            Catch ex As Exception

            End Try
        End If

        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            tbPathToFile_HAND.Text = FolderBrowserDialog1.SelectedPath

        End If

        FolderBrowserDialog1.Dispose()

    End Sub

    Private Sub FrmOTCHET_PS_BY_DATE_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    End Sub

    Private Sub cmbGroups_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbGroups.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub cmbGroups_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGroups.SelectedIndexChanged
        ' Any group change reloads the residents list, which resets the resident choice to "< все
        ' >".
        FillResidents()
    End Sub

    Private Sub btnFindG_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindG.Click
        FindInCmb(cmbGroups, False, False, "", Nothing)
    End Sub

    Private Sub dtTimeRun_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtTimeStart.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub dtTimeStart_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtTimeStart.EnabledChanged

    End Sub

    Private Sub ChkTimeRun_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkTimeRun.CheckedChanged
        ' The start time can be edited only while the timed run box is checked; SaveTunerAutoMode
        ' sends NULL when it is unchecked.
        dtTimeStart.Enabled = ChkTimeRun.Checked
    End Sub

    Private Sub ChkTimeRun_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkTimeRun.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then

            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)

        End If
    End Sub

    Private Sub chkPS_MOD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPS_MOD_HAND.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then

            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)

        End If

    End Sub

    Private Sub chkPS_CLOSE_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPS_CLOSE_HAND.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then

            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)

        End If
    End Sub

    Private Sub tbDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDate.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True
            ' Enter in the date box jumps straight to the timed-run check box instead of the next
            ' control in tab order.
            ChkTimeRun.Focus()
        End If
    End Sub

    Private Sub btnMonth_Date_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMonth_Date.Click
        Dim pTextDate As String = tbDate.Text.Trim
        Dim oFrm As New FrmMonth(pTextDate, False)
        oFrm.ShowDialog()

        ' An empty date returned from the month form keeps the current text.
        tbDate.Text = IIf(oFrm.sDate.Trim.Length > 0, oFrm.sDate.Trim, tbDate.Text)

    End Sub
    Private Sub tbDate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDate.LostFocus
        FormatInputDate(tbDate, True)
    End Sub

    Private Sub tbDate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDate.TextChanged
        FiltrInputDate(tbDate)
    End Sub
    ''' <summary>
    ''' Same folder selection as the hand mode, applied to the auto-mode path.
    ''' </summary>
    Private Sub BtnFolderBrowser_AUTO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser_AUTO.Click
        Dim Path As String = tbPathToFile_AUTO.Text.Trim
        If Path.Length > 0 Then
            If Path.Substring(Path.Length - 1, 1) = "\" Then Path = Path.Substring(0, Path.Length - 1)
            Try
                If Dir(Path, FileAttribute.Directory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = Path
                End If
            Catch ex As Exception

            End Try
        End If

        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            tbPathToFile_AUTO.Text = FolderBrowserDialog1.SelectedPath

        End If

        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Views only the current grid row, not the chosen rows. IsNumberPSKontract picks the contract
    ''' or credit viewer, and the button is enabled only when the last load returned rows.
    ''' </summary>
    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        If Not gridPS.CurrentRow Is Nothing Then
            If IsNumberPSKontract(gridPS.CurrentRow.Cells("N_PS").FormattedValue) Then
                Show_UK_Contract(gridPS.CurrentRow.Cells("RESIDENT_ID").FormattedValue, gridPS.CurrentRow.Cells("PS_ID").FormattedValue, gridPS.CurrentRow.Cells("N_PS").FormattedValue)
            Else
                Show_UK_Credit(gridPS.CurrentRow.Cells("RESIDENT_ID").FormattedValue, gridPS.CurrentRow.Cells("PS_ID").FormattedValue, gridPS.CurrentRow.Cells("N_PS").FormattedValue)
            End If
        End If
    End Sub

    Private Sub btnProtokol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProtokol.Click

        ' Reopens the protocol from the last export; the name is empty when that protocol could
        ' not be written.
        If remLastProtokolFileName.Length > 0 Then ShowByViewerFromReestr(remLastProtokolFileName, Me.Handle, False)

    End Sub

End Class
