' Builds an archive for repeat sending from receipt XML files already in a receipt folder, and
' records it in the database. Load reads the bank's earlier archives into DS_FILE_ID and
' cmbFileName, sets the default number, dates, name and operator, and lists matching receipt files
' in GridDoc through FillGrid, whose table DSXml backs the grid. Choosing an earlier archive can
' export its receipts from the database back into the folder, and they are then listed again. The
' make button runs Check, then MakeFileARJ to pack the chosen receipts, then MakeDetailsARJ to
' write a header row and one detail row per receipt, deleting the header again if any detail
' insert fails. Grid row indexes serve as DSXml row indexes and combo indexes as DS_FILE_ID row
' indexes, so each pair must stay in the same order.
Imports System.IO
Imports System.Text
Imports System.Data.SqlClient
Imports BCCAS
Imports BCCAS.Data

Public Class FrmSTAT_ARJ_SECOND_SEND
    ''' <summary>
    ''' Backing data for GridDoc: one table of receipt files with name, creation time, last write
    ''' time and length. FillGrid disposes and replaces it on each refresh, and the make and print
    ''' code read file names from it by grid row index.
    ''' </summary>
    Dim DSXml As New DataSet
    ''' <summary>
    ''' Row count of GridDoc after the last FillGrid; zero disables the make and print buttons.
    ''' </summary>
    Dim GridDocCount As Integer = 0
    ''' <summary>
    ''' Number of chosen receipts, set by Check and shown as the total in the progress text of
    ''' MakeFileARJ and MakeDetailsARJ, so Check must run before them.
    ''' </summary>
    Dim intCountSelect As Integer
    ''' <summary>
    ''' Earlier archives of the bank as read by ReadListARJ; row i matches item i of cmbFileName and
    ''' supplies FILE_ID and MIGRATE_SURROGAT for that item.
    ''' </summary>
    Dim DS_FILE_ID As New DataSet

    ''' <summary>
    ''' sNameARJ names an earlier archive to preselect; a blank or all-whitespace value leaves the
    ''' list as it is.
    ''' </summary>
    Public Sub New(ByVal sNameARJ As String)

        ' Пользовательским кодом обозначается Вызов конструктора формы.
        InitializeComponent()

        ' Пользовательским кодом обозначаются любые задачи, 
        ' выполняемые после обращения к InitializeComponent().
        ' Пункт Инструменты>Параметры Windows Forms>Основные
        ' параметры управляет автоматическим показом 
        ' элементов управления/подключений на форме при ее заполнении.

        If sNameARJ.Trim.Length > 0 Then
            ' FindStringExact gives -1 when no item matches, which leaves nothing selected; a
            ' match raises SelectedIndexChanged, which may offer to export that archive's
            ' receipts.
            cmbFileName.SelectedIndex = cmbFileName.FindStringExact(sNameARJ)
        End If
    End Sub

    Private Sub FrmSTAT_ARJ_SECOND_SEND_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' All defaults are set only when the archive list was read; after a failed read the form
        ' keeps its designer values.
        If ReadListARJ() Then

            'Показатели по умолчанию 
            tbDATE_F.Text = Format(gBaseDate, "dd.MM.yyyy")
            ' The number is the next free daily number for that date from FrmSTAT_ARJ;
            ' SetARJFileName then builds the archive name from this number and the date above.
            tbNUM_F.Text = FrmSTAT_ARJ.GetNextFreeNUM_F(tbDATE_F.Text).ToString
            SetARJFileName()
            ' The repeat send date defaults to one working day after the base date, as counted by
            ' DATE_ADD_WORK_DAYS.
            tbDATE_O.Text = DATE_ADD_WORK_DAYS(1, Format(gBaseDate, "dd.MM.yyyy"))
            ' cmbFIO and DS_FIO are filled together here; cmbFIO_SelectedIndexChanged takes the
            ' phone from the DS_FIO row at the same index as the selected item.
            ReadUpolnomB(cmbFIO, DS_FIO, "FIO", "PR_1459")
            ' Operator and phone saved by btnMakeFile_Click on an earlier run are restored; the
            ' keys start with the bank id, so each bank keeps its own values.
            cmbFIO.Text = ReadValueFromSetFileByBank_ID(gBANK_ID.ToString & "_STAT_FIO")
            tbTELEFON.Text = ReadValueFromSetFileByBank_ID(gBANK_ID.ToString & "_STAT_TEL")

            Dim chkCheckKA_String As String = ""
            chkCheckKA_String = ReadValueFromSetFileByBank_ID(gBANK_ID.ToString & "_STAT_CHECK_KA")
            ' A stored "0" clears the check; any other value, or no value at all, turns the
            ' receipt check on, so it is on by default.
            If chkCheckKA_String.Trim.Length > 0 Then
                If chkCheckKA_String.Trim = "0" Then
                    chkCheckKA.Checked = False
                Else
                    chkCheckKA.Checked = True
                End If
            Else
                chkCheckKA.Checked = True
            End If

            ' For bank registration numbers with this prefix the check is forced on and the box is
            ' locked.
            If gBankRegNumber.Substring(0, 4) = "0843" Then
                chkCheckKA.Checked = True
                chkCheckKA.Enabled = False
            End If

            ' The archive folder starts from the global archive path.
            TbFilePath.Text = gPathToFTS_347PP_ARJ_KVIT
            If TbFilePath.Text.Length > 0 Then
                ' A trailing backslash is dropped because later code appends "\" and a name to
                ' this path.
                If TbFilePath.Text.Substring(TbFilePath.Text.Length - 1, 1) = "\" Then
                    TbFilePath.Text = TbFilePath.Text.Substring(0, TbFilePath.Text.Length - 1)
                End If
                ' A missing archive folder only warns here; Check refuses to build until the
                ' folder exists.
                If Not Directory.Exists(TbFilePath.Text) Then
                    MsgBox("Указан не существующий путь к каталогу для архивных файлов, содержащих квитанции.", MsgBoxStyle.Exclamation, Me.Text)
                End If
            End If

            TbFilePathToKVIT.Text = gPathToFTS_347PP_KVIT_Secret
            If TbFilePathToKVIT.Text.Length > 0 Then
                If TbFilePathToKVIT.Text.Substring(TbFilePathToKVIT.Text.Length - 1, 1) = "\" Then
                    TbFilePathToKVIT.Text = TbFilePathToKVIT.Text.Substring(0, TbFilePathToKVIT.Text.Length - 1)
                End If
                ' Without a receipt folder nothing can be listed, so printing and building are
                ' disabled and the grid is not filled.
                If Not Directory.Exists(TbFilePathToKVIT.Text) Then
                    MsgBox("Указан не существующий путь к каталогу для квитаций, снабжённых кодом аутентификации (КА).", MsgBoxStyle.Exclamation, Me.Text)
                    btnPrint.Enabled = False
                    btnMakeFile.Enabled = False
                Else
                    FillGrid(TbFilePathToKVIT.Text)
                End If
            End If

            cmbFIO.Focus()
            SetLabelsBold(Me)
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the query and the list fill both succeed. DS_FILE_ID is cleared and
    ''' refilled, and cmbFileName gets one item per row in the same order, so the combo index works
    ''' as the row index in ReadKVITFromDB and cmbFileName_SelectedIndexChanged.
    ''' </summary>
    Public Function ReadListARJ() As Boolean
        ReadListARJ = False
        Dim i As Integer
        Try
            Dim SQLString As String = _
                "EXECUTE STAT_ARJ_BANK_SELECT @BANK_ID" & _
                Chr(9) & Chr(9) & Chr(9) & " = " & gBANK_ID.ToString

            ' The bank id is placed into the command text; the adapter opens the shared connection
            ' for the fill.
            Dim DA_STAT_ID As New SqlDataAdapter(SQLString, gConString)
            DA_STAT_ID.SelectCommand.CommandTimeout = gCommandTimeout
            DS_FILE_ID.Clear()
            DA_STAT_ID.Fill(DS_FILE_ID)

            cmbFileName.Items.Clear()
            For i = 0 To DS_FILE_ID.Tables(0).Rows.Count - 1
                cmbFileName.Items.Add(DS_FILE_ID.Tables(0).Rows(i).Item("ARJFILENAME"))
            Next
            ReadListARJ = True

        Catch exp As Exception
            MsgError("Ошибка чтения информации из таблицы STAT_ARJ_BANK." _
                     & vbCrLf & exp.ToString(), "Сообщение об ошибке")
        Finally
            ' Closes the shared connection on success and on failure.
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Deletes an archive record and its dependent rows through STAT_ARJ_BANK_DELETE. The procedure
    ''' reports its outcome in an RC column: 0 is silent, 10, 31, 41 and 51 each show their own
    ''' message, and other codes pass without notice. Shared, so it needs no form instance;
    ''' MakeDetailsARJ calls it to undo a partly written record.
    ''' </summary>
    Public Shared Sub DeleteNUM_F(ByVal sFileID As String)
        Dim RC As Integer
        Dim DS_DEL As New DataSet
        Dim SQLString As String
        Try
            SQLString = "EXECUTE STAT_ARJ_BANK_DELETE @BANK_ID" & _
                        Chr(9) & Chr(9) & Chr(9) & "        = " & gBANK_ID.ToString & _
                        ", @STAT_ARJ_BANK_ID " & " = " & _
                        sFileID & _
                        ", @RC              " & " = 0"
            Dim DA_STAT_RC As New SqlDataAdapter(SQLString, gConString)
            DA_STAT_RC.SelectCommand.CommandTimeout = gCommandTimeout
            DA_STAT_RC.Fill(DS_DEL)
            ' The RC code is read from the first row of the first result table.
            RC = DS_DEL.Tables(0).Rows(0).Item("RC")

            Select Case RC
                Case 0

                Case 10
                    MsgError("Ошибка при удалении информации об архивном файле уполномоченного банка.", "Сообщение об ошибке")
                Case 31
                    MsgError("Ошибка при удалении записей в таблице STAT_ARJ_FTS.", "Сообщение об ошибке")
                Case 41
                    MsgError("Ошибка при удалении записей в таблице STAT_ARJ_FTS_DETAILS.", "Сообщение об ошибке")
                Case 51
                    MsgError("Ошибка при удалении записей в таблице STAT_ARJ_BANK_DETAILS.", "Сообщение об ошибке")
            End Select
        Catch exp As Exception
            MsgError("Ошибка при удалении информации об архивном файле уполномоченного банка." _
                     & vbCrLf & exp.Message.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the folder for the archive through Path: the archive folder text, plus the subfolder
    ''' name when the new-directory box is checked and a name is given, creating that subfolder if
    ''' it does not exist. Example: folder C:\Out with subfolder Sub1 gives C:\Out\Sub1; with the
    ''' box unchecked it stays C:\Out.
    ''' </summary>
    Private Sub FillFullPathToARJ(ByRef Path As String)
        Path = TbFilePath.Text.Trim

        If chkNewDirectory.Checked And tbNewDirectory.Text.Trim.Length > 0 Then
            Path = Path & "\" & tbNewDirectory.Text.Trim
            If Not Directory.Exists(Path) Then
                Directory.CreateDirectory(Path)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Check validates first and returns early; only after it passes is the output folder built,
    ''' which may create a directory.
    ''' </summary>
    Private Sub btnMakeFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMakeFile.Click
        Dim sFullPathToARJ As String = ""
        If Not Check() Then Exit Sub

        FillFullPathToARJ(sFullPathToARJ)
        ' Controls are locked while the archive is packed and recorded so the selection and fields
        ' cannot change mid-run; SetFormEnabled unlocks them on every path below.
        SetFormDisabled()
        ' Database records are written only after the archive file is fully built, so a failed
        ' pack writes no record.
        If MakeFileARJ(sFullPathToARJ) Then
            If MakeDetailsARJ(sFullPathToARJ) Then
                MsgBox("Архивный файл " & Chr(13) & Chr(10) & tbFileName.Text & Chr(13) & Chr(10) _
                       & "успешно сформирован и записан в каталог " & Chr(13) & Chr(10) & sFullPathToARJ & "." & Chr(13) & Chr(10) & Chr(13) & Chr(10) _
                       & "Внимание !" & Chr(13) & Chr(10) & "Перед отправкой в территориальное учреждение" & Chr(13) & Chr(10) _
                       & "архивный файл необходимо снабдить кодом аутентификации.", MsgBoxStyle.Information, Me.Text)
                Call FillGrid(TbFilePathToKVIT.Text)
            Else
                MsgBox("Архивный файл не сформирован.", MsgBoxStyle.Information, Me.Text)
            End If
            ' The receipt list is reread after either result of MakeDetailsARJ.
            Call FillGrid(TbFilePathToKVIT.Text)
        Else
            MsgBox("Архивный файл не сформирован.", MsgBoxStyle.Information, Me.Text)
        End If
        SetFormEnabled()

        'Запись значений, которые будут по умолчанию
        On Error Resume Next
        SetPrivateIni(gAppName, gBANK_ID.ToString & "_STAT_FIO", cmbFIO.Text, gBCCASSETFileName)
        On Error GoTo 0
        On Error Resume Next
        SetPrivateIni(gAppName, gBANK_ID.ToString & "_STAT_TEL", tbTELEFON.Text, gBCCASSETFileName)
        On Error GoTo 0
        On Error Resume Next
        ' Stored as "1" or "0", matching how Load reads this key back.
        SetPrivateIni(gAppName, gBANK_ID.ToString & "_STAT_CHECK_KA", IIf(chkCheckKA.Checked, "1", "0"), gBCCASSETFileName)
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Packs each chosen receipt file into the archive named by tbFileName inside sFullPathToARJ,
    ''' one call to AddFileToArjArchive per file. Returns True only when the archiver executable
    ''' exists, any old archive of that name was removed, and every chosen file exists, passes the
    ''' authentication-code check when it is on, and was added. Any failure shows a message,
    ''' restores the status text and cursor, and returns False.
    ''' </summary>
    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Design", "CA1031:DoNotCatchGeneralExceptionTypes")> _
    Private Function MakeFileARJ(ByVal sFullPathToARJ As String) As Boolean
        Dim i As Integer = 0
        Dim FileFullName As String
        Dim AdditionFName As String = ""
        Dim ARJPathFullName As String

        MakeFileARJ = False

        ' The archiver executable must be in the application folder; a backslash is inserted only
        ' when that path does not already end with one.
        If Mid(Trim(gAppBCCASPath), Len(Trim(gAppBCCASPath)), 1) = "\" Then
            ARJPathFullName = gAppBCCASPath & "ARJ32.EXE"
        Else
            ARJPathFullName = gAppBCCASPath & "\ARJ32.EXE"
        End If

        If Not File.Exists(ARJPathFullName) Then
            Beep()
            MsgBox("Не найден файл " & ARJPathFullName, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
        Else
            If Mid(Trim(sFullPathToARJ), Len(Trim(sFullPathToARJ)), 1) = "\" Then
                FileFullName = sFullPathToARJ.Trim & tbFileName.Text.Trim
            Else
                FileFullName = sFullPathToARJ.Trim & "\" & tbFileName.Text.Trim
            End If

            ' An existing archive with the same name is deleted first, so the new one holds only
            ' the chosen receipts; if deletion fails nothing is packed.
            If File.Exists(FileFullName) Then
                Try
                    Kill(FileFullName)
                Catch ex As Exception
                    Beep()
                    MsgBox("Ошибка при удалении уже существующего архивного файла " & Chr(13) & Chr(10) & _
                           tbFileName.Text.Trim & Chr(13) & Chr(10) & _
                           "из каталога " & Chr(13) & Chr(10) & _
                           sFullPathToARJ.Trim & Chr(13) & Chr(10) & _
                           ex.Message _
                           , MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    Exit Function
                End Try
            End If

            Cursor.Current = Cursors.WaitCursor
            Dim sSaveText As String = LbToolBar.Text
            Dim iCount As Integer = 0
            AdditionFName = ""
            ' Each chosen grid row's Index selects the DSXml row holding its file name, so the
            ' grid rows must keep the table's order.
            Dim GridDocSELECTED_Rows As List(Of DataGridViewRow) = GridDoc.ChosenRows
            While i < GridDocSELECTED_Rows.Count
                iCount = iCount + 1
                ' Each receipt is checked just before it is added, so a missing file stops the run
                ' partway through.
                If Not File.Exists(TbFilePathToKVIT.Text.Trim & "\" & DSXml.Tables(0).Rows(GridDocSELECTED_Rows.Item(i).Index).Item("FileName").ToString.Trim) Then
                    Beep()
                    MsgBox("Не найден файл " & TbFilePathToKVIT.Text.Trim & "\" & DSXml.Tables(0).Rows(GridDocSELECTED_Rows.Item(i).Index).Item("FileName").ToString.Trim & Chr(13) & Chr(10) & "Архивный файл не сформирован.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    LbToolBar.Text = sSaveText
                    Cursor.Current = Cursors.Default
                    Exit Function
                Else
                    AdditionFName = TbFilePathToKVIT.Text.Trim & "\" & DSXml.Tables(0).Rows(GridDocSELECTED_Rows.Item(i).Index).Item("FileName").ToString.Trim
                    If chkCheckKA.Checked Then
                        ' Проверка наличия КА. Проверяется, что КА выгрузился в файл.
                        Try
                            ' A receipt counts as lacking its authentication code when its text,
                            ' with trailing whitespace trimmed, ends exactly with the closing
                            ' KVIT_ESSF_BNK tag, because the code is expected after that tag.
                            ' Example: text ending in the tag plus a line break fails; text with
                            ' more characters after the tag passes. If reading the file throws,
                            ' the exception is caught and the file is packed unchecked.
                            Dim sFileNameWithoutCR As String = File.ReadAllText(AdditionFName, Encoding.Default).TrimEnd
                            Dim iPos As Integer = sFileNameWithoutCR.LastIndexOf("</KVIT_ESSF_BNK>", StringComparison.Ordinal)
                            If iPos <> -1 AndAlso sFileNameWithoutCR.Length = iPos + "</KVIT_ESSF_BNK>".Length Then
                                Beep()
                                MsgBox("Квитанция " & DSXml.Tables(0).Rows(GridDocSELECTED_Rows.Item(i).Index).Item("FileName").ToString.Trim & " не снабжена кодом аутентификации (КА).", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                LbToolBar.Text = sSaveText
                                Cursor.Current = Cursors.Default
                                Exit Function
                            End If
                        Catch ex As Exception
                        End Try
                    End If

                    ' After each added file the status bar shows progress against intCountSelect,
                    ' and DoEvents lets the form repaint during a long run.
                    If AddFileToArjArchive(FileFullName, AdditionFName, 0) Then
                        LbToolBar.Text = "Обработано " & iCount.ToString & " из " & intCountSelect.ToString & " выбранных квитанций"
                        System.Windows.Forms.Application.DoEvents()
                    Else
                        LbToolBar.Text = sSaveText
                        Cursor.Current = Cursors.Default
                        MakeFileARJ = False
                        Exit Function
                    End If
                End If
                i = i + 1
            End While

            LbToolBar.Text = sSaveText
            Cursor.Current = Cursors.Default
            MakeFileARJ = True
        End If
    End Function

    ''' <summary>
    ''' Validates the form in a fixed order and stops at the first problem, beeping, showing a
    ''' message and focusing the control to fix. The receipt folder goes through CheckPathToKVIT,
    ''' which shows its own message. Only after the field checks is the number of chosen rows taken,
    ''' and it must be from 1 to 2000. Returns True only when every check passes.
    ''' </summary>
    Private Function Check() As Boolean
        Check = False
        If tbNUM_F.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Порядковый номер файла за день.", MsgBoxStyle.Exclamation, Me.Text)
            tbNUM_F.Focus()
        ElseIf Convert.ToInt16(tbNUM_F.Text) <= 0 Then
            Beep()
            MsgBox("Укажите Порядковый номер файла за день > 0.", MsgBoxStyle.Exclamation, Me.Text)
            tbNUM_F.Focus()
        ElseIf tbDATE_F.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Дата формирования файла.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_F.Focus()
        ElseIf FormatDateForEqual(tbDATE_F.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Дата формирования файла не должна превышать текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_F.Focus()
        ElseIf tbFileName.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Имя архивного файла.", MsgBoxStyle.Exclamation, Me.Text)
            tbFileName.Focus()
        ElseIf TbFilePath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Путь к архивному файлу.", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderBrowser.Focus()
        ElseIf Not Directory.Exists(TbFilePath.Text.Trim) Then
            Beep()
            MsgBox("Указан не существующий путь к архивному файлу.", MsgBoxStyle.Exclamation, Me.Text)
            TbFilePath.Focus()
        ElseIf chkNewDirectory.Checked AndAlso tbNewDirectory.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указано наименование нового каталога.", MsgBoxStyle.Exclamation, Me.Text)
            tbNewDirectory.Focus()
        ElseIf Not CheckPathToKVIT() Then
        Else
            ' Stored in the field for the progress text of MakeFileARJ and MakeDetailsARJ.
            intCountSelect = GridDoc.ChosenRows.Count
            If intCountSelect = 0 Then
                Beep()
                MsgBox("В списке не выбрана ни одна квитанция.", MsgBoxStyle.Exclamation, Me.Text)
                GridDoc.Focus()
            ElseIf intCountSelect > 2000 Then
                Beep()
                MsgBox("В один архивный файл можно включить не более 2000 квитанций.", MsgBoxStyle.Exclamation, Me.Text)
                GridDoc.Focus()
            ElseIf tbDATE_O.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Отсутствует Дата повторного отправления файла.", MsgBoxStyle.Exclamation, Me.Text)
                tbDATE_O.Focus()
            ElseIf FormatDateForEqual(tbDATE_O.Text.Trim) < FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата повторного отправления файла не должна быть ранее текущей даты.", MsgBoxStyle.Exclamation, Me.Text)
                tbDATE_O.Focus()
            ElseIf cmbFIO.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Не указан оператор.", MsgBoxStyle.Exclamation, Me.Text)
                cmbFIO.Focus()
            ElseIf tbTELEFON.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Отсутствует Контактный телефон оператора.", MsgBoxStyle.Exclamation, Me.Text)
                tbTELEFON.Focus()
            Else
                Check = True
            End If
        End If
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds DSXml from the receipt files in strDirPath and binds it to GridDoc. Only names of
    ''' 33 or 54 characters that start with ERESSF, FF or EF and have an xml extension in any letter
    ''' case are listed; a blank path gives an empty table. The make and print buttons follow the
    ''' resulting row count, and the make button stays off for an audit user.
    ''' </summary>
    Private Sub FillGrid(ByVal strDirPath As String)
        Dim cntFiles As Integer
        Dim dtTemp As New DataTable
        Dim dsNewRow As DataRow
        GridDocCount = 0
        ' Printing is turned off before listing, so it stays off if listing stops before the
        ' buttons are set below.
        btnPrint.Enabled = False

        dtTemp.Columns.Add("FileName")
        dtTemp.Columns.Add("FileCreationTime", GetType(DateTime))
        dtTemp.Columns.Add("FileLastWriteTime", GetType(DateTime))
        dtTemp.Columns.Add("FileLegth", GetType(Integer))

        If strDirPath.Trim.Length > 0 Then
            cntFiles = -1
            Dim diTemp As New DirectoryInfo(strDirPath)
            ' The length test comes first through AndAlso, so Substring(0, 6) is reached only for
            ' names at least 33 characters long.
            For Each fiTemp In diTemp.GetFiles()
                'Дата и время создания файла
                If (fiTemp.Name.ToString.Trim.Length = 33 _
                    Or fiTemp.Name.ToString.Trim.Length = 54) _
                    AndAlso ((fiTemp.Name.ToString.Trim.Substring(0, 6) = "ERESSF" _
                    Or fiTemp.Name.ToString.Trim.Substring(0, 2) = "FF" _
                    Or fiTemp.Name.ToString.Trim.Substring(0, 2) = "EF") _
                    And Path.GetExtension(strDirPath & "\" & fiTemp.Name).ToUpper = ".xml".ToUpper) Then
                    ' Переименовываем расширение файла XML в xml
                    If Path.GetExtension(strDirPath & "\" & fiTemp.Name) = ".XML" Then
                        ' An upper-case .XML extension is renamed to .xml on disk before the row
                        ' is added.
                        fiTemp.MoveTo(strDirPath & "\" & Path.GetFileNameWithoutExtension(strDirPath & "\" & fiTemp.Name) & ".xml")
                    End If

                    cntFiles = cntFiles + 1
                    dsNewRow = dtTemp.NewRow
                    dsNewRow.Item("FileName") = fiTemp.Name.ToString.Trim
                    ' The creation time is kept only when its year reaches the fixed threshold; an
                    ' earlier creation time is replaced by the last write time.
                    If Year(fiTemp.CreationTime) >= 2011 Then
                        dsNewRow.Item("FileCreationTime") = fiTemp.CreationTime
                    Else
                        dsNewRow.Item("FileCreationTime") = fiTemp.LastWriteTime
                    End If
                    dsNewRow.Item("FileLastWriteTime") = fiTemp.LastWriteTime
                    dsNewRow.Item("FileLegth") = fiTemp.Length
                    dtTemp.Rows.Add(dsNewRow)
                End If
            Next
        End If

        ' The old set is disposed and replaced rather than cleared, so other methods must read
        ' DSXml again after this call.
        DSXml.Dispose()
        DSXml = New DataSet
        DSXml.Tables.Add(dtTemp)
        GridDoc.UpdateDataSource(DSXml.Tables(0))
        GridDocCount = GridDoc.RowCount

        If GridDocCount > 0 Then
            btnMakeFile.Enabled = True
            btnPrint.Enabled = True
        Else
            btnMakeFile.Enabled = False
            btnPrint.Enabled = False
        End If

        ' Audit users can list and print receipts but cannot build an archive.
        If BCCAS.Current.User.IsAUDIT Then
            btnMakeFile.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Inserts one detail row linking receipt FileName to archive record sFILE_ID through
    ''' STAT_ARJ_BANK_DETAILS_INSERT. The result is a Boolean in string form, which MakeDetailsARJ
    ''' turns back with CBool. RC 0 and any code not listed count as success; codes 10 to 70 show
    ''' their message and give False, as does any exception.
    ''' </summary>
    Private Function STAT_ARJ_BANK_DETAILS_INSERT(ByVal sFILE_ID As String, ByVal FileName As String) As String
        Dim RC As Integer
        Dim DS_STAT As New DataSet
        STAT_ARJ_BANK_DETAILS_INSERT = CStr(False)
        Try
            Dim SQLString As String
            SQLString = "EXECUTE STAT_ARJ_BANK_DETAILS_INSERT @BANK_ID" & _
                        Chr(9) & Chr(9) & Chr(9) & "        = " & gBANK_ID.ToString & _
                        ", @STAT_ARJ_BANK_ID " & " = " & sFILE_ID & _
                        ", @FILENAME         = @FILENAME" & _
                        ",  @RC              " & " = 0"
            Dim DA_STAT_RC As New SqlDataAdapter(SQLString, gConString)
            DA_STAT_RC.SelectCommand.CommandTimeout = gCommandTimeout
            ' The file name goes in as a typed parameter, while the bank and archive ids are put
            ' into the command text.
            DA_STAT_RC.SelectCommand.Parameters.Add("@FILENAME", SqlDbType.VarChar).Value = FileName
            DA_STAT_RC.Fill(DS_STAT)
            RC = DS_STAT.Tables(0).Rows(0).Item("RC")

            Select Case RC
                Case 0
                    STAT_ARJ_BANK_DETAILS_INSERT = CStr(True)
                Case 10
                    MsgError("Ошибка при добавлении строки-детализации архивного файла " & _
                             "в таблицу STAT_ARJ_BANK_DETAILS.", Me.Text)
                Case 20
                    MsgError("Ошибка при вычислении идентификатора записи в архивном файле.", Me.Text)
                Case 30
                    MsgError("Ошибка при чтении информации из таблицы STAT_ARJ_FTS_DETAILS.", Me.Text)
                Case 40
                    MsgError("Ошибка при чтении информации из таблицы STAT_ARJ_FTS.", Me.Text)
                Case 50
                    MsgError("Ошибка при обновлении информации в таблице STAT_ARJ_FTS_DETAILS.", Me.Text)
                Case 60
                    MsgError("Ошибка при обновлении информации в таблице STAT_ARJ_FTS.", Me.Text)
                Case 70
                    MsgError("В базе данных отсутствует информация о квитанции " & _
                             Sentence(FileName), Me.Text)
                Case Else
                    STAT_ARJ_BANK_DETAILS_INSERT = CStr(True)
            End Select
        Catch exp As Exception
            MsgError("Ошибка при добавлении строки-детализации архивного файла " & _
                     "в таблицу STAT_ARJ_BANK_DETAILS." _
                     & vbCrLf & exp.ToString(), Me.Text)
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Writes the database record for the archive just built: first a header through
    ''' STAT_ARJ_BANK_INSERT with number, dates, user, name, operator and phone, then one detail row
    ''' per chosen receipt. The header call returns RC and the new STAT_ARJ_BANK_ID; RC 10 or 20, or
    ''' any exception, ends with False. If a detail insert fails, DeleteNUM_F removes the header and
    ''' the details written so far, and False is returned.
    ''' </summary>
    Private Function MakeDetailsARJ(ByVal sFilePath As String) As Boolean
        Dim DS_STAT As New DataSet
        Dim RC As Integer
        Dim STAT_ARJ_BANK_ID As String = ""

        MakeDetailsARJ = False
        Cursor.Current = Cursors.WaitCursor
        Try
            'ДОбавляем заголовок архивного файла
            Dim SQLString As String
            SQLString = "EXECUTE STAT_ARJ_BANK_INSERT @BANK_ID" & _
                        Chr(9) & Chr(9) & Chr(9) & "        = " & gBANK_ID.ToString & _
                        ", @NUM_F           " & " = " & _
                        tbNUM_F.Text.Trim & _
                        ", @DATE_F          " & " = " & _
                        FormatDateForSQL(tbDATE_F.Text.Trim).ToString & _
                        ",  @DATE_O          " & " = " & _
                        FormatDateForSQL(tbDATE_O.Text.Trim).ToString & _
                        ",  @UID" & vbTab & "           " & " = " & BCCAS.Current.User.UID.ToString & _
                        ",  @ARJFILENAME     " & " = @ARJFILENAME" & _
                        ",  @OPER" & vbTab & "          " & " = @OPER" & _
                        ",  @TEL_OPER" & vbTab & "      " & " = @TEL_OPER" & _
                        ",  @STAT_ARJ_BANK_ID" & vbTab & " = 0 " & _
                        ",  @RC              " & " = 0"

            Dim DA_STAT_RC As New SqlDataAdapter(SQLString, gConString)
            DA_STAT_RC.SelectCommand.CommandTimeout = gCommandTimeout
            DA_STAT_RC.SelectCommand.Parameters.Add("@ARJFILENAME", SqlDbType.VarChar).Value = tbFileName.Text.Trim
            DA_STAT_RC.SelectCommand.Parameters.Add("@OPER", SqlDbType.VarChar).Value = cmbFIO.Text.Trim
            DA_STAT_RC.SelectCommand.Parameters.Add("@TEL_OPER", SqlDbType.VarChar).Value = tbTELEFON.Text.Trim
            DA_STAT_RC.Fill(DS_STAT)
            ' As in the other procedures, RC and the new id come from the first row of the first
            ' result table.
            RC = DS_STAT.Tables(0).Rows(0).Item("RC")

            Select Case RC
                Case 0
                    STAT_ARJ_BANK_ID = DS_STAT.Tables(0).Rows(0).Item("STAT_ARJ_BANK_ID").ToString
                Case 10
                    MsgError("Ошибка при добавлении заголовка архивного файла.", Me.Text)
                    Cursor.Current = Cursors.Default
                    Exit Function
                Case 20
                    MsgError("Ошибка при удалении записей из таблицы STAT_ARJ_BANK и таблицы STAT_ARJ_BANK_DETAILS.", Me.Text)
                    Cursor.Current = Cursors.Default
                    Exit Function
            End Select

        Catch exp As Exception
            MsgError("Ошибка при добавлении заголовка архивного файла." _
                     & vbCrLf & exp.ToString, Me.Text)
            Cursor.Current = Cursors.Default
            Exit Function
        Finally
            ' This Finally also runs on the Exit Function paths above, so the connection is closed
            ' and the cursor reset in every case.
            gConString.Close()
            Cursor.Current = Cursors.Default
        End Try

        Dim i As Integer = 0
        Dim GridDocSELECTED_Rows As List(Of DataGridViewRow)
        Dim iCount As Integer = 0
        GridDocSELECTED_Rows = GridDoc.ChosenRows
        Cursor.Current = Cursors.WaitCursor

        ' Details are written in the order of a fresh ChosenRows call, with names read from DSXml
        ' by grid row index, as when packing.
        While i < GridDocSELECTED_Rows.Count
            iCount = iCount + 1
            ' Добавляем строку детализации
            If Not CBool(STAT_ARJ_BANK_DETAILS_INSERT(STAT_ARJ_BANK_ID, CStr(DSXml.Tables(0).Rows(GridDocSELECTED_Rows.Item(i).Index).Item("FileName")))) Then
                'Удаление записей из таблиц STAT_ARJ_BANK_DETAILS и STAT_ARJ_BANK
                'при ошибке в добавления строки архивного файла
                'Удаляем записи в архивном файле
                DeleteNUM_F(STAT_ARJ_BANK_ID)
                LbToolBar.Text = ""
                Cursor.Current = Cursors.Default
                Exit Function
            End If
            ' Progress is shown against intCountSelect set by Check, and DoEvents keeps the form
            ' repainting.
            LbToolBar.Text = "Запись в журнал регистрации архивных файлов: обработано " & iCount.ToString & " из " & intCountSelect.ToString & " выбранных для архивирования квитанций"
            System.Windows.Forms.Application.DoEvents()

            i = i + 1
        End While

        LbToolBar.Text = ""
        Cursor.Current = Cursors.Default
        MakeDetailsARJ = True
    End Function

    ''' <summary>
    ''' Locks the groups and buttons while an archive is being made; SetFormEnabled re-enables the
    ''' same seven controls.
    ''' </summary>
    Private Sub SetFormDisabled()
        GbFile.Enabled = False
        GbContent.Enabled = False
        GbOtv.Enabled = False
        btnMakeFile.Enabled = False
        btnClose.Enabled = False
        gbEM.Enabled = False
        gbFirstARJ.Enabled = False
    End Sub

    Private Sub SetFormEnabled()
        GbFile.Enabled = True
        GbContent.Enabled = True
        GbOtv.Enabled = True
        btnMakeFile.Enabled = True
        btnClose.Enabled = True
        gbEM.Enabled = True
        gbFirstARJ.Enabled = True
    End Sub

    ''' <summary>
    ''' Lets the user pick the archive folder. The dialog starts at the current folder, without a
    ''' trailing backslash, when Dir finds it; lookup errors are ignored and the dialog opens at its
    ''' default. A chosen folder is shown, and when it exists it is stored under
    ''' PathToFTS_347PP_ARJ_KVIT through SetPath.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim strPATH As String = TbFilePath.Text.Trim

        If strPATH.Length > 0 Then
            If strPATH.Substring(strPATH.Length - 1, 1) = "\" Then
                strPATH = strPATH.Substring(0, strPATH.Length - 1)
            End If
            Try
                If Dir(strPATH, FileAttribute.Directory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = strPATH
                End If
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If

        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            If FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
                TbFilePath.Text = FolderBrowserDialog1.SelectedPath
                If Dir(TbFilePath.Text, FileAttribute.Directory).Trim.Length <> 0 Then
                    SetPath(False, "PathToFTS_347PP_ARJ_KVIT", TbFilePath.Text.Trim)
                End If
            End If
        End If
        ' The dialog is disposed after each use.
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Works like BtnFolderBrowser_Click for the receipt folder, but starts from the global
    ''' gPathToFTS_347PP_KVIT_Secret, also updates that global, and relists the receipts from the
    ''' chosen folder.
    ''' </summary>
    Private Sub BtnFolderBrowserEM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowserEM.Click
        Dim strPATH As String = gPathToFTS_347PP_KVIT_Secret.Trim

        If strPATH.Length > 0 Then
            If strPATH.Substring(strPATH.Length - 1, 1) = "\" Then
                strPATH = strPATH.Substring(0, strPATH.Length - 1)
            End If
            Try
                If Dir(strPATH, FileAttribute.Directory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = (strPATH)
                End If
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If

        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            If FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
                TbFilePathToKVIT.Text = FolderBrowserDialog1.SelectedPath
                If Dir(TbFilePathToKVIT.Text, FileAttribute.Directory).Trim.Length <> 0 Then
                    SetPath(False, "PathToFTS_347PP_KVIT_Secret", TbFilePathToKVIT.Text.Trim)
                End If
                gPathToFTS_347PP_KVIT_Secret = TbFilePathToKVIT.Text
                Call FillGrid(TbFilePathToKVIT.Text)
            End If
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Returns True when the receipt folder text is not blank and the folder exists; otherwise
    ''' warns and focuses its browse button. Check and cmbFileName_SelectedIndexChanged call it
    ''' before using the folder.
    ''' </summary>
    Function CheckPathToKVIT() As Boolean
        CheckPathToKVIT = False
        If TbFilePathToKVIT.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Путь к каталогу с квитанциями.", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderBrowserEM.Focus()
        ElseIf Not Directory.Exists(TbFilePathToKVIT.Text.Trim) Then
            Beep()
            MsgBox("Указан не существующий путь к каталогу с квитанциями.", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderBrowserEM.Focus()
        Else
            CheckPathToKVIT = True
        End If
    End Function

    ''' <summary>
    ''' Exports the receipts of the archive selected in cmbFileName from the database into the
    ''' receipt folder. Two procedures, keyed by the FILE_ID at the combo index in DS_FILE_ID,
    ''' return rows with KVIT_FTS bytes and KVIT_FILENAME; each row is written as its own file,
    ''' replacing any file with that name.
    ''' </summary>
    Private Sub ReadKVITFromDB()
        Dim DS_STAT As New DataSet
        Dim DS_DETAILS As New DataSet
        Dim i As Integer
        Dim KVITFTS() As Byte
        Dim UBoundKVIT As Long
        Dim KVIT_FILENAME As String = ""
        Dim KVIT_FILENAME_FullPath As String = ""

        Try

            Dim SQLString As String = "EXECUTE STAT_ARJ_FTS_KVIT_SELECT @BANK_ID"
            SQLString = SQLString & Chr(9) & Chr(9) & Chr(9) & "        = " & gBANK_ID.ToString & _
                         ",  @STAT_ARJ_BANK_ID" & Chr(9) & "= " & DS_FILE_ID.Tables(0).Rows(cmbFileName.SelectedIndex).Item("FILE_ID").ToString
            Dim DA_STAT_ARJ As New SqlDataAdapter(SQLString, gConString)
            DA_STAT_ARJ.SelectCommand.CommandTimeout = gCommandTimeout
            DA_STAT_ARJ.Fill(DS_STAT)

            SQLString = "EXECUTE STAT_ARJ_FTS_DETAILS_KVIT_SELECT @BANK_ID"
            SQLString = SQLString & Chr(9) & Chr(9) & Chr(9) & "        = " & gBANK_ID.ToString & _
                            ",  @STAT_ARJ_BANK_ID" & Chr(9) & "= " & DS_FILE_ID.Tables(0).Rows(cmbFileName.SelectedIndex).Item("FILE_ID").ToString

            Dim DA_STAT_ARJ_DETAILS As New SqlDataAdapter(SQLString, gConString)
            DA_STAT_ARJ_DETAILS.SelectCommand.CommandTimeout = gCommandTimeout
            DA_STAT_ARJ_DETAILS.Fill(DS_DETAILS)

            ' With no rows in either result the outer Try is left, so the grid is not relisted and
            ' no success message appears.
            If DS_STAT.Tables(0).Rows.Count + DS_DETAILS.Tables(0).Rows.Count = 0 Then
                MsgBox("В базе данных не найдены квитанции, которые входили в состав архивного файла " & cmbFileName.Text.Trim & ", ранее отправленного в ФТС.", MsgBoxStyle.Exclamation, "Сообщение об ошибке.")
                Exit Try
            End If

            For i = 0 To DS_STAT.Tables(0).Rows.Count - 1
                KVITFTS = DS_STAT.Tables(0).Rows(i).Item("KVIT_FTS")
                ' UBound gives the last index, so UBoundKVIT + 1 is the full length: a 10-byte
                ' array has UBound 9 and writes 10 bytes.
                UBoundKVIT = UBound(KVITFTS)
                KVIT_FILENAME = DS_STAT.Tables(0).Rows(i).Item("KVIT_FILENAME")
                KVIT_FILENAME_FullPath = TbFilePathToKVIT.Text.Trim & "\" & KVIT_FILENAME

                ' Открываем файл для записи
                Dim ForAFB As New FileStream(KVIT_FILENAME_FullPath, FileMode.Create, _
                    FileAccess.Write)
                ' Exit Try in this Catch leaves only this inner Try; the Finally closes the stream
                ' and the loop goes on with the next receipt.
                Try
                    ' Записываем массив байтов в файл
                    ForAFB.Write(KVITFTS, 0, UBoundKVIT + 1)
                Catch Er As IOException
                    KVITFTS = Nothing
                    MsgBox("Ошибка при записи файла с квитанцией на диск:" & Chr(13) & Chr(10) & DS_STAT.Tables(0).Rows(i).Item("KVIT_FILENAME").ToString & _
                           Chr(13) & Chr(10) & _
                           Er.Message & Chr(13) & Chr(10) & Er.Source.ToString, _
                           MsgBoxStyle.Exclamation, "Сообщение об ошибке.")
                    Exit Try
                Finally
                    ' Закрываем файл
                    ForAFB.Close()
                End Try
            Next

            ' Detail rows are written the same way into the same folder.
            For i = 0 To DS_DETAILS.Tables(0).Rows.Count - 1
                KVITFTS = DS_DETAILS.Tables(0).Rows(i).Item("KVIT_FTS")
                UBoundKVIT = UBound(KVITFTS)
                KVIT_FILENAME = DS_DETAILS.Tables(0).Rows(i).Item("KVIT_FILENAME")
                KVIT_FILENAME_FullPath = TbFilePathToKVIT.Text.Trim & "\" & KVIT_FILENAME

                ' Открываем файл для записи
                Dim ForAFB As New FileStream(KVIT_FILENAME_FullPath, FileMode.Create, _
                    FileAccess.Write)
                Try
                    ' Записываем массив байтов в файл
                    ForAFB.Write(KVITFTS, 0, UBoundKVIT + 1)
                Catch Er As IOException
                    KVITFTS = Nothing
                    MsgBox("Ошибка при записи файла с квитанцией на диск:" & Chr(13) & Chr(10) & DS_DETAILS.Tables(0).Rows(i).Item("KVIT_FILENAME").ToString & _
                           Chr(13) & Chr(10) & _
                           Er.Message & Chr(13) & Chr(10) & Er.Source.ToString, _
                           MsgBoxStyle.Exclamation, "Сообщение об ошибке.")
                    Exit Try
                Finally
                    ' Закрываем файл
                    ForAFB.Close()
                End Try
            Next

            ' The grid is relisted so the exported files can be chosen for a new archive.
            FillGrid(TbFilePathToKVIT.Text)
            MsgBox("Квитанции успешно выгружены из базы данных. " & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                   "Внимание !" & Chr(13) & Chr(10) & "Для дальнейшего формирования архивного файла уполномоченного банка квитанции необходимо:" & Chr(13) & Chr(10) & "снабдить кодом аутентификации уполномоченного банка." _
                   , MsgBoxStyle.OkOnly, Me.Text)

        Catch exp As Exception
            MsgError("Ошибка чтения информации из таблицы STAT_ARJ_BANK." _
                     & vbCrLf & exp.ToString(), "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Builds the archive name from the bank registration number, the file date and the daily
    ''' number. The number is padded to three digits and a date typed as DD.MM.YYYY is reordered to
    ''' YYYYMMDD; until a field is filled in, its placeholder stays in the name. Characters 0-3 and
    ''' 5-8 of gBankRegNumber form the two bank parts, so the character at index 4 is left out.
    ''' </summary>
    Private Sub SetARJFileName()
        Dim sNUM_F As String = "ххх"
        Dim sDATE_F As String = "YYYYMMDD"

        If tbNUM_F.Text.Trim.Length > 0 Then
            sNUM_F = tbNUM_F.Text.Trim.PadLeft(3, "0")
        End If
        If tbDATE_F.Text.Trim.Length = 10 Then
            sDATE_F = tbDATE_F.Text.Substring(6, 4) & tbDATE_F.Text.Substring(3, 2) & tbDATE_F.Text.Substring(0, 2)
        End If
        ' With bank parts AAAA and BBBB, number 7 and date DD.MM.YYYY the name is
        ' KESSF_AAAA_BBBB_YYYYMMDD_007.arj, 32 characters; chkSaveName_CheckedChanged reads the
        ' date from positions 16-23 and the number from 25-27 of this layout.
        tbFileName.Text = "KESSF_" & gBankRegNumber.Substring(0, 4) & "_" & gBankRegNumber.Substring(5, 4) & "_" & sDATE_F & "_" & sNUM_F & ".arj"
    End Sub

    ''' <summary>
    ''' Shows the current grid row's receipt text in FrmShow, read with code page 1251; nothing
    ''' happens when the row has no file name, and a file that is no longer there is reported.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim sFullPath As String = ""

        If GridDoc.CurrentRow.Cells("FileName").FormattedValue.ToString.Trim.Length > 0 Then
            sFullPath = TbFilePathToKVIT.Text.Trim & "\" & GridDoc.CurrentRow.Cells("FileName").FormattedValue.ToString.Trim
        End If

        If GridDoc.CurrentRow.Cells("FileName").FormattedValue.ToString.Trim.Length > 0 Then
            If Not File.Exists(sFullPath) Then
                Beep()
                MsgBox("Не найден файл " & sFullPath, MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            Try
                Dim SR As New StreamReader(sFullPath, System.Text.Encoding.GetEncoding(1251))
                Dim sBuffer As String = SR.ReadToEnd

                Dim FrmShow = New FrmShow(sBuffer, _
                                          Me.Name, _
                                          "")
                FrmShow.ShowDialog()
                SR.Close()
            Catch exp As Exception
                MsgError("Ошибка чтения информации из файла " & sFullPath & vbCrLf & exp.ToString, Text)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Enter moves to the next control in tab order and is marked handled; the other KeyDown
    ''' handlers below follow the same pattern.
    ''' </summary>
    Private Sub chkNewDirectory_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkNewDirectory.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbNewDirectory_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNewDirectory.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' The subfolder box is usable only while the option is checked; checking it with an empty name
    ''' fills in today's date from the system clock as dd.MM.yyyy, and unchecking clears the name.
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

    Private Sub tbNewDirectory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNewDirectory.TextChanged
        ' The typed subfolder name is filtered by FiltrFileName on each edit.
        FiltrFileName(tbNewDirectory)
    End Sub

    Private Sub tbDATE_O_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_O.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbDATE_O_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_O.TextChanged
        ' Date text is filtered while typing and reformatted by FormatInputDate when the box loses
        ' focus.
        FiltrInputDate(tbDATE_O)
    End Sub

    Private Sub tbDATE_O_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_O.LostFocus
        FormatInputDate(tbDATE_O, True)
    End Sub

    Private Sub cmbFIO_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbTELEFON_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbTELEFON.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter here jumps to cmbFileName instead of the next tab stop.
            cmbFileName.Focus()
        End If
    End Sub

    Private Sub tbDATE_F_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_F.TextChanged
        FiltrInputDate(tbDATE_F)
    End Sub

    Private Sub tbNUM_F_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNUM_F.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbNUM_F_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNUM_F.TextChanged
        ' Each edit of the number filters the text and rebuilds the archive name at once; the date
        ' box rebuilds the name only when it loses focus.
        FiltrInputNumber(tbNUM_F)
        SetARJFileName()
    End Sub

    Private Sub tbDATE_F_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_F.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbDATE_F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F.LostFocus
        FormatInputDate(tbDATE_F, True)
        ' The name is rebuilt after the date has been reformatted, so SetARJFileName sees the full
        ' ten-character form.
        SetARJFileName()
    End Sub

    Private Sub cmbFileName_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFileName.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enables saving the name and searching only while an archive is chosen. An archive whose
    ''' MIGRATE_SURROGAT is filled cannot have its receipts exported; for any other, the user is
    ''' asked to confirm export into the receipt folder, and ReadKVITFromDB runs on Yes.
    ''' </summary>
    Private Sub cmbFileName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFileName.SelectedIndexChanged
        If cmbFileName.Text.Trim.Length > 0 Then
            chkSaveName.Enabled = True
            btnFindARJ.Enabled = True
        Else
            chkSaveName.Enabled = False
            btnFindARJ.Enabled = False
        End If

        If cmbFileName.Text.Trim.Length > 0 AndAlso Not IsDBNull(DS_FILE_ID.Tables(0).Rows(cmbFileName.SelectedIndex).Item("MIGRATE_SURROGAT")) Then
            MsgBox("Данный архивный файл был сформирован в ТБСВК. Выгрузка из базы данных квитанций невозможна.", MsgBoxStyle.Exclamation, Me.Text)
            cmbFileName.Focus()
            Exit Sub
        End If

        ' Выгрузка их БД
        If CheckPathToKVIT() And cmbFileName.Text.Trim.Length > 0 AndAlso MsgBox("Вы действительно хотите выгрузить из базы данных квитанции в каталог: " & TbFilePathToKVIT.Text, _
                                  MsgBoxStyle.Information + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' CheckPathToKVIT runs first on every selection change, with its warning, before the
            ' name is tested and the confirmation is asked.
            ReadKVITFromDB()
        End If
    End Sub

    ''' <summary>
    ''' Checked, the chosen archive's name is reused, and the number and date boxes are locked and
    ''' filled from that name. Unchecked, the date and next free number go back to their defaults
    ''' and the name is rebuilt.
    ''' </summary>
    Private Sub chkSaveName_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSaveName.CheckedChanged
        tbNUM_F.Enabled = Not chkSaveName.Checked
        tbDATE_F.Enabled = Not chkSaveName.Checked

        If chkSaveName.Checked And cmbFileName.Text.Trim.Length > 0 Then
            tbFileName.Text = cmbFileName.Text
            ' Positions follow the SetARJFileName layout: characters 16-19 are the year, 20-21 the
            ' month, 22-23 the day.
            tbDATE_F.Text = cmbFileName.Text.Trim.Substring(22, 2) & "." & cmbFileName.Text.Trim.Substring(20, 2) & "." & cmbFileName.Text.Trim.Substring(16, 4)
            ' Characters 25-27 hold the padded number, so 007 becomes 7; setting tbNUM_F raises
            ' its TextChanged, which rebuilds tbFileName from these fields and the current bank
            ' number.
            tbNUM_F.Text = Convert.ToInt16(cmbFileName.Text.Trim.Substring(25, 3)).ToString
        Else
            tbDATE_F.Text = Format(gBaseDate, "dd.MM.yyyy")
            tbNUM_F.Text = FrmSTAT_ARJ.GetNextFreeNUM_F(tbDATE_F.Text).ToString
            SetARJFileName()
        End If
    End Sub

    Private Sub btnFindARJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindARJ.Click
        ' Searches among the archive names in cmbFileName through FindInCmb.
        FindInCmb(cmbFileName, False, False, "", Nothing)
    End Sub

    ''' <summary>
    ''' The phone is cleared and then taken from the DS_FIO row at the selected index when its TEL
    ''' value is not null; with no selection it stays empty.
    ''' </summary>
    Private Sub cmbFIO_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFIO.SelectedIndexChanged
        Dim i As Integer

        tbTELEFON.Text = ""
        i = cmbFIO.SelectedIndex
        If i >= 0 Then
            If Not IsDBNull(DS_FIO.Tables(0).Rows(i).Item("TEL")) Then
                tbTELEFON.Text = DS_FIO.Tables(0).Rows(i).Item("TEL").ToString.Trim
            End If
        End If
    End Sub

    ''' <summary>
    ''' Operator list filled by ReadUpolnomB in Load; field initializers run when the form is
    ''' constructed, so the set exists before Load even though it is declared last.
    ''' </summary>
    Dim DS_FIO As New DataSet
End Class
