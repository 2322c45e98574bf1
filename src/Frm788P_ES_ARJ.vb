' Lets the user pick electronic message files from a folder, packs the selected ones together with
' their matching signature files into numbered ARJ archives, and records each archive and its
' messages in the database journal. FillGrid scans the source folder into the DSXml table shown in
' GridDoc, and its SELECT_FLAG column decides which rows MakeFileARJ takes. btnMakeFile_Click runs
' Check, opens a text protocol and calls MakeFileARJ, then reloads the next free number and the
' grid. MakeFileARJ copies the files into a temporary work folder and archives them through VK. It
' converts each resulting part to a final name numbered from tbNUM_F, copies it to the target
' folder and records it through AddHeadArchive and AddDetailsArchive. DSXml, ts, GridDocCount and
' aNameFileArc are shared between these steps, so FillGrid must have run before Check or
' MakeFileARJ reads the table.
Imports BCCAS

Public Class Frm788P_ES_ARJ
    ''' <summary>
    ''' Path of the protocol written by the last btnMakeFile_Click run. It stays empty until then,
    ''' and btnProtocol_Click checks for that before opening anything.
    ''' </summary>
    Private sFileProtokol As String = ""
    ''' <summary>
    ''' Holds one table, FILE_INFO, which every FillGrid call rebuilds from scratch. Its row order
    ''' matches the grid rows because the table style turns sorting off.
    ''' </summary>
    Private DSXml As New DataSet
    ''' <summary>
    ''' Table style reused across FillGrid calls. Its MappingName FILE_INFO is also used as the
    ''' table key when SELECT_FLAG is read.
    ''' </summary>
    Private ts As New DataGridTableStyle
    ''' <summary>
    ''' Number of column styles added by the last FillGrid call.
    ''' </summary>
    Private tsColumnsCount As Integer = 0
    ''' <summary>
    ''' Number of rows in DSXml after the last FillGrid call. The select and unselect loops and the
    ''' counter label depend on it.
    ''' </summary>
    Private GridDocCount As Integer = 0
    ''' <summary>
    ''' Names of the final archives from the last MakeFileARJ run. Each ReDim Preserve adds a slot
    ''' and writes into the one before it, so the array always ends with one empty slot and UBound
    ''' equals the number of names.
    ''' </summary>
    Private aNameFileArc(0) As String

    ''' <summary>
    ''' Order matters here. tbDATE_F is filled before GetNextFreeNUM_F because that function returns
    ''' 0 while the date box is empty. The number is set before SetARJFileName so the proposed name
    ''' uses real values instead of placeholders.
    ''' </summary>
    Private Sub Frm788P_ES_ARJ_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.tbDATE_F.Text = Format(gBaseDate, "dd.MM.yyyy")
        Me.tbNUM_F.Text = GetNextFreeNUM_F.ToString

        SetARJFileName()

        ' The sending date defaults to the forming date. Check later rejects a sending date
        ' earlier than the forming date.
        Me.tbDATE_O.Text = Me.tbDATE_F.Text

        ' One trailing backslash is stripped so later code can append "\" and a file name without
        ' doubling the separator. A missing folder only produces a warning, and the path stays in
        ' the box.
        Me.TbFilePath.Text = gPathToES788P_ARJ.Trim
        If Me.TbFilePath.Text.Length > 0 Then
            If Me.TbFilePath.Text.Substring(Me.TbFilePath.Text.Length - 1, 1) = "\" Then
                Me.TbFilePath.Text = Me.TbFilePath.Text.Substring(0, Me.TbFilePath.Text.Length - 1)
            End If
            If Not System.IO.Directory.Exists(Me.TbFilePath.Text) Then
                MsgBox("Указан не существующий путь к каталогу с архивными файлами.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            End If
        End If

        ' The source folder of signed messages is trimmed the same way. If it does not exist, the
        ' selection and build buttons are disabled and the grid is not filled; otherwise the grid
        ' is loaded from it at once. An empty setting leaves the grid unfilled and the buttons as
        ' they are.
        Me.TbFilePathToEM.Text = gPathToES788P_KA_Secret.Trim
        If Me.TbFilePathToEM.Text.Length > 0 Then
            If Me.TbFilePathToEM.Text.Substring(Me.TbFilePathToEM.Text.Length - 1, 1) = "\" Then
                Me.TbFilePathToEM.Text = Me.TbFilePathToEM.Text.Substring(0, Me.TbFilePathToEM.Text.Length - 1)
            End If
            If Not System.IO.Directory.Exists(Me.TbFilePathToEM.Text) Then
                MsgBox("Указан не существующий путь к каталогу с ЭС, подписанными УКЭП.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                btnSelectAll.Enabled = False
                btnUnSelectAll.Enabled = False
                btnMakeFile.Enabled = False
            Else
                Me.FillGrid(Me.TbFilePathToEM.Text)
            End If
        End If

        Me.tbNUM_F.Focus()

        SetLabelsBold(Me)

    End Sub

    ''' <summary>
    ''' Asks the stored procedure P788_ES_ARJ_DEF_NUM_F for the next free daily file number for
    ''' gBANK_ID and the date in tbDATE_F, reading column NUM_F of the first returned row. Returns 0
    ''' when the date box is empty or when the call or the conversion fails, and the failure case
    ''' also shows an error message. The shared connection gConString is closed in Finally on every
    ''' path.
    ''' </summary>
    Private Function GetNextFreeNUM_F() As Integer

        Dim DS As New DataSet
        Dim sSQL As String
        GetNextFreeNUM_F = 0

        If Me.tbDATE_F.Text.Trim.Length <= 0 Then Return GetNextFreeNUM_F

        Try
            sSQL = "EXECUTE P788_ES_ARJ_DEF_NUM_F @BANK_ID	  = " & gBANK_ID.ToString
            sSQL = sSQL & ", " & " @DATE_F	  = " & FormatDateForSQL(Me.tbDATE_F.Text.Trim)
            Dim myDataAdapter As New SqlClient.SqlDataAdapter(sSQL, gConString)
            myDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            myDataAdapter.Fill(DS)
            ' The value goes through ToString before CType, so a DBNull becomes an empty string,
            ' the conversion throws, and the Catch sets the result to 0.
            GetNextFreeNUM_F = CType(DS.Tables(0).Rows(0).Item("NUM_F").ToString, Integer)
        Catch ex As Exception
            GetNextFreeNUM_F = 0
            MsgError("Ошибка при вычислении Номера архивного файла (процедура P788_ES_ARJ_DEF_NUM_F)." & ControlChars.NewLine & ex.Message.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try

    End Function

    ''' <summary>
    ''' Shared helper that removes an archive header by FILE_ID through P788_ES_ARJ_DELETE. Only
    ''' return code 10 produces a message; other non-zero codes pass without notice, and exceptions
    ''' are reported. AddDetailsArchive calls it when a detail row cannot be stored, which is why
    ''' its messages say the archive will be missing from the journal.
    ''' </summary>
    Public Shared Sub DeleteNUM_F(ByVal sFileID As String)

        Dim DS As New DataSet
        Dim sSQL As String

        Try
            sSQL = "EXECUTE P788_ES_ARJ_DELETE @BANK_ID	        = " & gBANK_ID.ToString
            ' sFileID is pasted into the command text as it is. Callers may pass an Integer, which
            ' VB converts to its decimal text.
            sSQL = sSQL & ", @FILE_ID          = " & sFileID
            sSQL = sSQL & ", @RC               = 0"

            Dim myDataAdapter As New SqlClient.SqlDataAdapter(sSQL, gConString)
            myDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            myDataAdapter.Fill(DS)
            Dim rc As Integer = CType(DS.Tables(0).Rows(0).Item("RC"), Integer)
            If rc <> 0 Then
                If rc = 10 Then
                    MsgError("Ошибка при удалении заголовка архивного файла.", "Сообщение об ошибке")
                End If
            End If
        Catch ex As Exception
            MsgError("Ошибка при удалении заголовка архивного файла." & ControlChars.NewLine & ex.Message.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Returns, through the ByRef Path, the folder where final archives go. That is the base folder
    ''' from TbFilePath, plus the new subfolder name when chkNewDirectory is checked and the name is
    ''' non-empty; for example, base Out and name Day give Out\Day. The subfolder is created here if
    ''' it is absent, so this must run after Check, which rejects a checked box with an empty name.
    ''' </summary>
    Private Sub FillFullPathToARJ(ByRef Path As String)

        Path = Me.TbFilePath.Text.Trim

        If Me.chkNewDirectory.Checked And Me.tbNewDirectory.Text.Trim.Length > 0 Then

            Path = Path & "\" & Me.tbNewDirectory.Text.Trim

            If Not System.IO.Directory.Exists(Path) Then
                System.IO.Directory.CreateDirectory(Path)
            End If

        End If

    End Sub

    ''' <summary>
    ''' The handler validates, opens the protocol, writes its header, locks the form, builds the
    ''' archives and reports. It then refreshes the number and the grid, closes and shows the
    ''' protocol, unlocks the form, and finally saves the two folders if the global settings were
    ''' empty.
    ''' </summary>
    Private Sub btnMakeFile_Click(sender As Object, e As EventArgs) Handles btnMakeFile.Click

        'Формирование архивного файла.

        Dim ResultInfo As String = ""
        Dim sFullPathToARJ As String = ""
        Dim rc As Integer = 0
        Dim i As Integer = 0

        ' Check may show dialogs and returns False on any missing or invalid input. Nothing is
        ' opened or created before it passes.
        If Not Check() Then Exit Sub

        FillFullPathToARJ(sFullPathToARJ)

        Dim InN_File As Integer = 0
        Dim StrNameFileProtokol As String = ""

        Dim sTime As String = ""
        ' Timestamp for the protocol name: the year of gBaseDate, the month and day padded to two
        ' digits, then the current hour and minute. Month 3 and day 7 become 03 and 07, and time
        ' 14:05 becomes 1405, giving yyyy03071405. Two runs within the same minute get the same
        ' name.
        sTime = CType(gBaseDate.Year, String) & _
               If(gBaseDate.Month >= 10, gBaseDate.Month.ToString, "0" & gBaseDate.Month.ToString) & _
               If(gBaseDate.Day >= 10, gBaseDate.Day.ToString, "0" & gBaseDate.Day.ToString) & _
               Format(Date.Now, "HHmm")
        StrNameFileProtokol = gPathProtokol & "\P788_ES_ARJ_" & sTime & ".txt"

        ' MakeProtokol receives the protocol path and InN_File. From here on, InN_File is the file
        ' number used by every Print and by FileClose. A non-zero result ends the handler with
        ' nothing else done.
        rc = MakeProtokol(StrNameFileProtokol, InN_File)
        If rc <> 0 Then
            Exit Sub
        End If

        ' If the header cannot be written, the protocol file is closed here, because the normal
        ' close further down is never reached.
        rc = MakeTitleProtokol(StrNameFileProtokol, InN_File, sFullPathToARJ)
        If rc <> 0 Then
            FileClose(InN_File)
            Exit Sub
        End If

        ' The form is locked so the grid and inputs cannot change while MakeFileARJ reads them.
        ' SetFormEnabled below unlocks it on every path that gets this far.
        Call SetFormDisabled()

        If MakeFileARJ(sFullPathToARJ, InN_File, StrNameFileProtokol) Then
            ' aNameFileArc carries one trailing empty slot, so UBound = 1 means exactly one
            ' archive was made and the singular message is used. Otherwise every name is listed.
            If UBound(aNameFileArc, 1) = 1 Then
                ResultInfo = "Архивный файл " & _
                        Chr(13) & Chr(10) & _
                            aNameFileArc(0) & _
                                Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                                    "успешно сформирован и записан в каталог " & _
                                            Chr(13) & Chr(10) & _
                                                sFullPathToARJ & "." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                                                "Внимание !" & Chr(13) & Chr(10) & _
                                                "Перед отправкой в территориальное учреждение Банка России архивный файл необходимо зашифровать и снабдить кодом аутентификации."
            Else
                ResultInfo = "Архивные файлы: " & Chr(13) & Chr(10)
                ' The loop stops at UBound - 1 to skip the empty trailing slot.
                For i = 0 To UBound(aNameFileArc, 1) - 1
                    ResultInfo = ResultInfo & "- " & aNameFileArc(i) & Chr(13) & Chr(10)
                Next
                ResultInfo = ResultInfo & _
                                        Chr(13) & Chr(10) & _
                                                "успешно сформированы и записаны в каталог " & _
                                                            Chr(13) & Chr(10) & _
                                                                    sFullPathToARJ & "." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                                                                    "Внимание !" & Chr(13) & Chr(10) & _
                                                                    "Перед отправкой в территориальное учреждение Банка России архивные файлы необходимо зашифровать и снабдить кодом аутентификации."
            End If
            MsgBox(ResultInfo, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox("Архивный файл не сформирован.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Me.Text)
        End If

        ' The database may now hold new headers, so the next free number is fetched again and the
        ' grid is reloaded from the source folder. This happens whether or not the build
        ' succeeded.
        Me.tbNUM_F.Text = GetNextFreeNUM_F.ToString
        Me.FillGrid(Me.TbFilePathToEM.Text)

        ' The protocol is closed before btnProtocol_Click opens it in Notepad, so everything
        ' printed is on disk when the viewer loads it.
        FileClose(InN_File)

        sFileProtokol = StrNameFileProtokol
        btnProtocol.Visible = True

        btnProtocol_Click(Me, System.EventArgs.Empty)

        Call SetFormEnabled()

        ' Folders typed for this run are saved as defaults only when no default was configured. On
        ' Error Resume Next keeps a failing SetPath from interrupting the handler.
        If gPathToES788P_ARJ.Trim.Length = 0 Then
            gPathToES788P_ARJ = Me.TbFilePath.Text.Trim
            On Error Resume Next
            SetPath(False, "PathToES788P_ARJ", Me.TbFilePath.Text.Trim)
            On Error GoTo 0
        End If

        If gPathToES788P_KA_Secret.Trim.Length = 0 Then
            gPathToES788P_KA_Secret = Me.TbFilePathToEM.Text.Trim
            On Error Resume Next
            SetPath(False, "PathToES788P_KA_Secret", Me.TbFilePathToEM.Text.Trim)
            On Error GoTo 0
        End If

    End Sub

    ''' <summary>
    ''' Does the build itself and returns True only when every final archive was produced and
    ''' copied; the journal steps afterwards report problems to the protocol without changing the
    ''' result. Each early exit shows a message, writes a protocol line and removes whichever
    ''' temporary folders exist at that point. It reads the SELECT_FLAG rows of DSXml and the number
    ''' in tbNUM_F, and fills aNameFileArc.
    ''' </summary>
    Private Function MakeFileARJ(ByVal sFullPathToARJ As String, _
                                 ByVal iNFileProtokol As Integer, _
                                 ByVal sNameFileProtokol As String) As Boolean

        MakeFileARJ = False

        Dim sFullPathToExe As String = ""
        Dim StrNameFileIn As String = ""

        Dim i, k As Integer

        Dim IntMAXnomer_all As Integer = 1

        ' Resets the list of produced archives so a failed run does not report names left from a
        ' previous one.
        ReDim aNameFileArc(0)
        ' aFileOL_EM holds the selected message names and aFileARJ the matching signature names.
        ' Both grow in step, so index k refers to the same grid row in each.
        Dim aFileOL_EM(0) As String

        Dim myUkepFileName As String = ""
        Dim flWriteUkep As Boolean = True
        Dim aFileARJ(0) As String

        ' Trailing backslashes and spaces are trimmed from gAppBCCASPath so exactly one separator
        ' comes before the program name. The archiving itself below goes through VK; this check
        ' only requires the program file to be present.
        sFullPathToExe = gAppBCCASPath.TrimEnd(New Char() {"\"c, " "c}) & "\ARJ32.EXE"
        If Not System.IO.File.Exists(sFullPathToExe) Then
            Beep()
            MsgBox("Не найден файл " & sFullPathToExe, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Print(iNFileProtokol, "Не найден файл " & sFullPathToExe & Chr(13) & Chr(10))
            Exit Function
        End If

        ' sFullPathToARJ is trimmed the same way, so the "\" joins below are not doubled.
        sFullPathToARJ = sFullPathToARJ.TrimEnd(New Char() {"\"c, " "c})
        If Not System.IO.Directory.Exists(sFullPathToARJ) Then
            Beep()
            MsgBox("Не найден каталог для архивных файлов " & vbNewLine & sFullPathToARJ, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Print(iNFileProtokol, "Не найден каталог для архивных файлов " & sFullPathToARJ & Chr(13) & Chr(10))
            Exit Function
        End If

        'Создание временного каталога для обработки ЭС, входящих в обрабатываемый архивный файл.
        Dim sFolderWorkFiles As String = "",
            sFullPathFolderWorkFiles As String = "",
            sTimeText As String = ""

        ' Each temporary folder gets a fresh GUID name, so repeated runs do not share a folder.
        ' CreateTempFolder signals failure with an empty string, and that is the only failure test
        ' used.
        sFolderWorkFiles = Guid.NewGuid.ToString
        'создадим каталог во временном каталоге
        sFullPathFolderWorkFiles = BCCAS.SpecialDirectory.CreateTempFolder(sFolderWorkFiles)
        If sFullPathFolderWorkFiles.Length = 0 Then
            Beep()
            MsgBox("Ошибка создания подкаталога" & vbNewLine & sFolderWorkFiles & vbNewLine & "в каталоге временных файлов." & vbNewLine & "Архивный файл не сформирован.",
                   MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation,
                   "Сообщение об ошибке")
            Print(iNFileProtokol, "Ошибка создания подкаталога " & sFolderWorkFiles & " в каталоге временных файлов. Архивный файл не сформирован." & Chr(13) & Chr(10))
            Exit Function
        End If

        'Создание временного каталога для предварительных архивных файлов.
        Dim sFolderARJTempFiles As String = "",
            sFullPathFolderARJTempFiles As String = ""

        sFolderARJTempFiles = Guid.NewGuid.ToString
        'создадим каталог во временном каталоге
        sFullPathFolderARJTempFiles = BCCAS.SpecialDirectory.CreateTempFolder(sFolderARJTempFiles)
        If sFullPathFolderARJTempFiles.Length = 0 Then
            Beep()
            MsgBox("Ошибка создания подкаталога" & vbNewLine & sFolderARJTempFiles & vbNewLine & "в каталоге временных файлов." & vbNewLine & "Архивный файл не сформирован.",
                   MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation,
                   "Сообщение об ошибке")
            Print(iNFileProtokol, "Ошибка создания подкаталога " & sFolderARJTempFiles & " в каталоге временных файлов. Архивный файл не сформирован." & Chr(13) & Chr(10))
            ' Only the work folder exists at this point, so only that folder is removed.
            DeleteTempFolders(sFullPathFolderWorkFiles)
            Exit Function
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' The toolbar text from before the run is kept and restored on every exit path.
        sTimeText = LbToolBar.Text

        ' Selected rows are gathered first. FileNameUKEP is empty when FillGrid found no signature
        ' file, and that empty entry is kept so the two arrays stay aligned.
        For i = 0 To (DSXml.Tables(0).Rows.Count - 1)
            If DSXml.Tables(ts.MappingName.Trim.ToString).Rows(i).Item("SELECT_FLAG") = True Then
                ReDim Preserve aFileOL_EM(UBound(aFileOL_EM, 1) + 1)
                aFileOL_EM(UBound(aFileOL_EM, 1) - 1) = DSXml.Tables(0).Rows(i).Item("FileName").ToString.Trim
                ReDim Preserve aFileARJ(UBound(aFileARJ, 1) + 1)
                aFileARJ(UBound(aFileARJ, 1) - 1) = DSXml.Tables(0).Rows(i).Item("FileNameUKEP").ToString.Trim
            End If
        Next

        ' The first final archive takes the number in tbNUM_F, and later parts count up from it.
        ' Check has already confirmed that the text is a positive whole number.
        IntMAXnomer_all = CType(Me.tbNUM_F.Text.Trim, Integer)
        LbToolBar.Text = "Проверка и подготовка для архивирования " & (UBound(aFileOL_EM, 1).ToString & " выбранных ЭС ...")
        System.Windows.Forms.Application.DoEvents()

        ' Every selected message must still exist and be copyable; a missing or uncopyable message
        ' aborts the whole run. A missing signature file only produces a warning, and the message
        ' is archived without it.
        For k = 0 To (UBound(aFileOL_EM, 1) - 1)

            StrNameFileIn = aFileOL_EM(k)
            myUkepFileName = aFileARJ(k)

            If Not System.IO.File.Exists(Me.TbFilePathToEM.Text.Trim & "\" & StrNameFileIn) Then
                Beep()
                MsgBox("Не найден файл " & StrNameFileIn & vbNewLine & "в каталоге " & Me.TbFilePathToEM.Text.Trim & "." & vbNewLine & "Архивный файл не сформирован.",
                       MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly,
                       "Сообщение об ошибке")
                LbToolBar.Text = sTimeText
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                Print(iNFileProtokol, "Не найден файл " & StrNameFileIn & " в каталоге " & Me.TbFilePathToEM.Text.Trim & ". Архивный файл не сформирован." & Chr(13) & Chr(10))
                DeleteTempFolders(sFullPathFolderWorkFiles, sFullPathFolderARJTempFiles)
                Exit Function
            End If

            flWriteUkep = True
            ' An empty signature name means FillGrid found none, and then no warning is shown. A
            ' warning is shown only for a named signature file that has since disappeared.
            If myUkepFileName.Trim.Length > 0 Then
                If Not System.IO.File.Exists(Me.TbFilePathToEM.Text.Trim & "\" & myUkepFileName) Then
                    flWriteUkep = False
                    Beep()
                    MsgBox("Не найден файл УКЭП для ЭС " & myUkepFileName,
                           MsgBoxStyle.Information + MsgBoxStyle.OkOnly,
                           "Предупреждающее сообщение")
                    Print(iNFileProtokol, "Не найден файл " & myUkepFileName & " в каталоге " & Me.TbFilePathToEM.Text.Trim & Chr(13) & Chr(10))
                End If
            Else
                flWriteUkep = False
            End If

            Try
                ' Files are copied into the work folder with overwrite, so the archive is built
                ' from a fixed snapshot of the selected messages and signatures rather than from
                ' the whole source folder.
                System.IO.File.Copy(Me.TbFilePathToEM.Text.Trim & "\" & StrNameFileIn, sFullPathFolderWorkFiles & "\" & StrNameFileIn, True)
            Catch ex As Exception
                Beep()
                MsgBox("Ошибка копирования файла " & StrNameFileIn & vbNewLine & "из каталога " & vbNewLine & Me.TbFilePathToEM.Text.Trim & vbNewLine & "в каталог " & vbNewLine & sFullPathFolderWorkFiles & vbNewLine & "Архивный файл не сформирован.",
                       MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation,
                       "Сообщение об ошибке")
                LbToolBar.Text = sTimeText
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                Print(iNFileProtokol, "Ошибка копирования файла " & StrNameFileIn & " из каталога " & Me.TbFilePathToEM.Text.Trim & " в каталог " & sFullPathFolderWorkFiles & ". Архивный файл не сформирован." & Chr(13) & Chr(10))
                DeleteTempFolders(sFullPathFolderWorkFiles, sFullPathFolderARJTempFiles)
                Exit Function
            End Try

            If flWriteUkep Then
                Try
                    System.IO.File.Copy(Me.TbFilePathToEM.Text.Trim & "\" & myUkepFileName, sFullPathFolderWorkFiles & "\" & myUkepFileName, True)
                Catch ex As Exception
                    Beep()
                    MsgBox("Ошибка копирования файла " & myUkepFileName & vbNewLine & "из каталога " & vbNewLine & Me.TbFilePathToEM.Text.Trim & vbNewLine & "в каталог " & vbNewLine & sFullPathFolderWorkFiles & vbNewLine & "Архивный файл не сформирован.",
                           MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation,
                           "Сообщение об ошибке")
                    LbToolBar.Text = sTimeText
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    Print(iNFileProtokol, "Ошибка копирования файла " & myUkepFileName & " из каталога " & Me.TbFilePathToEM.Text.Trim & " в каталог " & sFullPathFolderWorkFiles & ". Архивный файл не сформирован." & Chr(13) & Chr(10))
                    DeleteTempFolders(sFullPathFolderWorkFiles, sFullPathFolderARJTempFiles)
                    Exit Function
                End Try
            End If

        Next

        LbToolBar.Text = "Архивирование " & (UBound(aFileOL_EM, 1).ToString & " выбранных ЭС ...")
        System.Windows.Forms.Application.DoEvents()

        Dim strFileARJTempFullName As String = ""
        Dim strFileARJTempName As String = ""

        ' The temporary archive is named after the first number plus _tmp.arj. It is kept in the
        ' second temporary folder, apart from the files being archived.
        strFileARJTempName = MakeARJFileName(IntMAXnomer_all) & "_tmp.arj"
        strFileARJTempFullName = sFullPathFolderARJTempFiles.Trim & "\" & strFileARJTempName

        Dim LstFnames As New List(Of String)
        Dim blOk As Boolean = False
        Dim Nn As Integer = 0

        blOk = False
        Nn = 0
        ' Up to four attempts are made. An attempt succeeds only when VK.AddFolderToArjArchive
        ' returns True and LstFnames ends up non-empty. After each failure the user is asked
        ' whether to retry, and answering No stops early.
        While Not blOk AndAlso Nn < 4
            Nn += 1

            If VK.AddFolderToArjArchive(strFileARJTempFullName, sFullPathFolderWorkFiles, 5000, "*.*", 0, LstFnames, 1, True) Then

                ' When the archiver leaves LstFnames empty, VK.DefCountVolumes is asked to fill it
                ' from the archive just made.
                If LstFnames.Count = 0 Then
                    'если список файлов не заполнен функцией AddFolderToArjArchive
                    'попробуем отдельной функцией получить список файлов архива
                    Dim sFileCount As Long = 0
                    Dim sVolume As String = ""
                    VK.DefCountVolumes(strFileARJTempFullName, sFileCount, sVolume, LstFnames)
                End If

                If LstFnames.Count > 0 Then
                    blOk = True
                Else
                    blOk = False
                End If
            Else
                blOk = False
            End If

            If Not blOk Then
                If BCCAS.Message.Question("Произошла ошибка при архивации информации.", "Повторить попытку формирования архива?", Me.Text, True) = System.Windows.Forms.DialogResult.No Then
                    Exit While
                End If
            End If
        End While

        ' All attempts failed or the user declined a retry. Nothing has reached the target folder
        ' yet, so only the temporary folders are cleaned up.
        If Not blOk Then
            Beep()
            MsgBox("Ошибка добавления файлов в архив " & vbNewLine & strFileARJTempFullName & vbNewLine & "Архивный файл не сформирован.",
                   MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation,
                   "Сообщение об ошибке")
            LbToolBar.Text = sTimeText
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Print(iNFileProtokol, "Ошибка добавления файлов в архив " & strFileARJTempFullName & ". Архивный файл не сформирован." & Chr(13) & Chr(10))
            DeleteTempFolders(sFullPathFolderWorkFiles, sFullPathFolderARJTempFiles)
            Exit Function
        End If

        ' VK.ArchiveFileConversion turns each entry in LstFnames into a final archive named with
        ' number IntMAXnomer_all + k. For example, tbNUM_F 5 and three entries give names ending
        ' _005.arj, _006.arj and _007.arj.
        Dim bAddToArjArchive As Boolean = False,
            nCountFileInArchive As Integer = 0,
            strfinalArchivePathFile As String = "",
            strfinalArchiveName As String = ""

        LbToolBar.Text = "Преобразование предварительных архивных файлов ..."
        System.Windows.Forms.Application.DoEvents()

        For k = 0 To LstFnames.Count - 1

            strfinalArchiveName = MakeARJFileName(IntMAXnomer_all + k) & ".arj"
            strfinalArchivePathFile = sFullPathFolderARJTempFiles.Trim & "\" & strfinalArchiveName

            bAddToArjArchive = False
            nCountFileInArchive = 0
            ' Same retry rule as the archiving step: up to four tries, and the user can stop after
            ' any failure.
            While Not bAddToArjArchive AndAlso nCountFileInArchive < 4
                nCountFileInArchive = nCountFileInArchive + 1
                If VK.ArchiveFileConversion(strfinalArchivePathFile, LstFnames(k)) Then
                    bAddToArjArchive = True
                Else
                    bAddToArjArchive = False
                End If

                If Not bAddToArjArchive Then
                    If BCCAS.Message.Question("Произошла ошибка при преобразовании архивного файла" & ControlChars.NewLine & LstFnames(k) &
                                       ControlChars.NewLine & "в файл" & ControlChars.NewLine & strfinalArchivePathFile & ControlChars.NewLine & ControlChars.NewLine,
                                       "Повторить попытку преобразовании архивного файла?", Me.Text, True) = System.Windows.Forms.DialogResult.No Then
                        Exit While
                    End If
                End If

            End While

            ' Exit For leaves k at the failing index, which the error message after the loop uses
            ' to name the part. When the loop ends normally, bAddToArjArchive is True from its
            ' last pass.
            If Not bAddToArjArchive Then
                Exit For
            End If

            Try
                'скопируем новый архивный файл из временного каталога в каталог для архивных файлов
                System.IO.File.Copy(strfinalArchivePathFile, sFullPathToARJ.Trim & "\" & strfinalArchiveName, True)
            Catch ex As Exception
                Beep()
                MsgBox("Ошибка копирования файла " & strfinalArchiveName & vbNewLine & "из каталога " & vbNewLine & sFullPathFolderARJTempFiles & vbNewLine & "в каталог " & vbNewLine & sFullPathToARJ & ControlChars.NewLine & ControlChars.NewLine & "Архивный файл не сформирован.",
                       MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation,
                       "Сообщение об ошибке")
                LbToolBar.Text = sTimeText
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                Print(iNFileProtokol, "Ошибка копирования файла " & strfinalArchiveName & " из каталога " & sFullPathFolderARJTempFiles & " в каталог " & sFullPathToARJ & ". Архивный файл не сформирован." & Chr(13) & Chr(10))
                DeleteTempFolders(sFullPathFolderWorkFiles, sFullPathFolderARJTempFiles)
                Exit Function
            End Try

            ' A name is recorded only after its copy to the target folder succeeded, so
            ' aNameFileArc lists exactly the archives placed there.
            ReDim Preserve aNameFileArc(UBound(aNameFileArc, 1) + 1)
            aNameFileArc(UBound(aNameFileArc, 1) - 1) = strfinalArchiveName

        Next

        ' This is reached after Exit For. Parts copied earlier stay in the target folder, but the
        ' run returns False and none of them is recorded in the journal.
        If Not bAddToArjArchive Then
            Beep()
            MsgBox("Ошибка при преобразовании архивного файла" & ControlChars.NewLine & LstFnames(k) & ControlChars.NewLine & "в файл" & ControlChars.NewLine & strfinalArchivePathFile & ControlChars.NewLine & ControlChars.NewLine & "Архивный файл не сформирован.",
                           MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation,
                           "Сообщение об ошибке")
            LbToolBar.Text = sTimeText
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Print(iNFileProtokol, "Ошибка при преобразовании архивного файла " & ControlChars.NewLine & LstFnames(k) & ControlChars.NewLine & " в файл " & ControlChars.NewLine & strfinalArchivePathFile & ControlChars.NewLine & ". Архивный файл не сформирован." & Chr(13) & Chr(10))
            DeleteTempFolders(sFullPathFolderWorkFiles, sFullPathFolderARJTempFiles)
            Exit Function
        End If

        LbToolBar.Text = "Вывод результатов архивирования файлов в Журнал регистрации архивных файлов ..."
        System.Windows.Forms.Application.DoEvents()

        ' j counts every file listed inside the produced archives, messages and signatures alike,
        ' and becomes the total in the protocol footer.
        Dim strFilesList As String = "",
            lstFileARJInfoNames As New List(Of String),
            j As Integer = 0,
            intMsgError As Integer = 0,
            strMsgError As String = ""

        For k = 0 To UBound(aNameFileArc, 1) - 1
            'получим список архивных файлов созданного архива
            lstFileARJInfoNames.Clear()
            ' Each archive is read back from the target folder rather than the temporary one. A
            ' header is added only when the archive lists at least one file.
            If VK.GetArchiveFileNames(sFullPathToARJ.Trim & "\" & aNameFileArc(k), lstFileARJInfoNames, strFilesList) Then
                If lstFileARJInfoNames.Count > 0 Then

                    intMsgError = 0
                    strMsgError = ""
                    ' intMsgError is passed as AddHeadArchive's ByRef intFILE_ID. After a
                    ' successful call it holds the new FILE_ID, which is then handed to
                    ' AddDetailsArchive.
                    If AddHeadArchive(sFullPathToARJ.Trim, aNameFileArc(k), intMsgError, strMsgError) Then

                        Dim detailInd As Integer
                        'записываем в таблицу детализации информацию по файлам созданного архива
                        For detailInd = 0 To lstFileARJInfoNames.Count - 1
                            j += 1
                            ' One protocol row per archived file: the running number right-aligned
                            ' in 8 characters, the file name padded to 52, then the archive name.
                            Print(iNFileProtokol, j.ToString.PadLeft(8) & Space(3) & lstFileARJInfoNames(detailInd).PadRight(52) & Space(3) & aNameFileArc(k) & ControlChars.CrLf)

                            ' The FileInfo points at the copy in the work folder, which still
                            ' exists here because the folders are deleted only after this loop.
                            Dim myFileInfo As New System.IO.FileInfo(sFullPathFolderWorkFiles & "\" & lstFileARJInfoNames(detailInd))

                            ' Only message files get a detail row; signature files are printed in
                            ' the protocol but not stored. On the first failed detail, the rest of
                            ' this archive's files are skipped and the loop moves on to the next
                            ' archive, because AddDetailsArchive has already removed the header.
                            If IsFileES(myFileInfo) Then
                                If Not AddDetailsArchive(aNameFileArc(k), myFileInfo, intMsgError, strMsgError) Then
                                    Print(iNFileProtokol, strMsgError & Chr(13) & Chr(10))
                                    Exit For
                                End If
                            End If

                        Next

                    Else
                        Print(iNFileProtokol, strMsgError & Chr(13) & Chr(10))
                    End If

                Else
                    Print(iNFileProtokol, "Архивный файл " & aNameFileArc(k) & " не содержит файлов. Протокол содержит неполную информацию." & Chr(13) & Chr(10))
                End If
            Else
                Print(iNFileProtokol, "Не удалось проверить архивный файл " & aNameFileArc(k) & " на наличие файлов. Протокол содержит неполную информацию." & Chr(13) & Chr(10))
            End If

        Next

        ' The temporary folders are removed with all their contents. A failure here is swallowed,
        ' so it cannot turn a finished build into a failed one.
        Try
            My.Computer.FileSystem.DeleteDirectory(sFullPathFolderWorkFiles, FileIO.DeleteDirectoryOption.DeleteAllContents)

            My.Computer.FileSystem.DeleteDirectory(sFullPathFolderARJTempFiles, FileIO.DeleteDirectoryOption.DeleteAllContents)

        Catch ex As Exception

        End Try

        ' Footer totals: j files across all archives, and UBound(aNameFileArc), which equals the
        ' number of archive names because of the trailing empty slot.
        Call MakeFootProtokol(sNameFileProtokol, iNFileProtokol, j, UBound(aNameFileArc, 1))

        LbToolBar.Text = sTimeText
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        MakeFileARJ = True

    End Function

    ''' <summary>
    ''' Reads the file length into pSize and returns True. On any exception, for instance a missing
    ''' file, it shows the full exception text and returns False, leaving pSize unchanged.
    ''' </summary>
    Public Function SizeARJ(ByVal FullPath As String, ByRef pSize As Long) As Boolean
        Try
            Dim myFileInfo As New System.IO.FileInfo(FullPath)
            pSize = myFileInfo.Length
            SizeARJ = True
        Catch ex As Exception
            MsgError("Ошибка при определении размера файла с ЭС: " & ControlChars.NewLine & FullPath & ControlChars.NewLine & ex.ToString, Me.Text)
            SizeARJ = False
        End Try
    End Function

    ''' <summary>
    ''' Checks the form in a fixed order, stopping at the first problem and focusing the related
    ''' control. The order is: temp folder setting, file number, forming date (present, not after
    ''' gBaseDate, not before the fixed lower bound), sending date, archive name, target folder, new
    ''' subfolder name, source folder, then the grid selection. Returns True only when all of these
    ''' pass and, if some selected messages lack a signature mark, the user chooses OK.
    ''' </summary>
    Private Function Check() As Boolean

        Dim i As Integer
        Dim CountFlagSelect As Integer = 0

        Check = False

        If gPathTemp.Trim.Length = 0 Then
            Beep()
            MsgBox("Неверный путь к каталогу для временных файлов." & _
                    ControlChars.NewLine & ControlChars.NewLine & _
                    "Зайдите в пункт главного меню" & ControlChars.NewLine & _
                    "Файл -> Настройка - > Рабочие каталоги" & ControlChars.NewLine & _
                    "и укажите каталог для временных файлов" & ControlChars.NewLine & _
                    "(раздел ""3. Прочие каталоги для хранения и обработки информации"")." & ControlChars.NewLine, _
                   MsgBoxStyle.OkOnly + MsgBoxStyle.Information, _
                   Me.Text)
            Exit Function
        End If

        If Me.tbNUM_F.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует порядковый номер файла за день.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            Me.tbNUM_F.Focus()
            Exit Function
        Else
            ' Convert.ToInt16 throws for text that is not a whole number within the Int16 range,
            ' so the number must be from 1 to 32767 to pass.
            If Convert.ToInt16(Me.tbNUM_F.Text) <= 0 Then
                Beep()
                MsgBox("Укажите порядковый номер файла за день больше 0.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                Me.tbNUM_F.Focus()
                Exit Function
            End If
        End If

        If Me.tbDATE_F.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует дата формирования файла.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            Me.tbDATE_F.Focus()
            Exit Function
        End If

        ' Both sides go through FormatDateForEqual, and gBaseDate is first formatted as dd.MM.yyyy
        ' text like the box, so both values take the same conversion.
        If FormatDateForEqual(Me.tbDATE_F.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Дата формирования файла не должна превышать текущую дату.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            Me.tbDATE_F.Focus()
            Exit Function
        End If

        ' The lower bound is the fixed literal; the message ties it to the start of Regulation
        ' 788-P.
        If FormatDateForEqual(Me.tbDATE_F.Text.Trim) < FormatDateForEqual("01.10.2022") Then
            Beep()
            MsgBox("Дата формирования файла не должна быть ранее даты вступления в силу Положения 788-П.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            Me.tbDATE_F.Focus()
            Exit Function
        End If

        If Me.tbDATE_O.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Дата отправления файла.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            Me.tbDATE_O.Focus()
            Exit Function
        End If

        ' The forming date must not be later than the sending date. Equal dates pass.
        If FormatDateForEqual(Me.tbDATE_F.Text.Trim) > FormatDateForEqual(Me.tbDATE_O.Text.Trim) Then
            Beep()
            MsgBox("Дата отправления файла не должна быть ранее даты формирования.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            Me.tbDATE_O.Focus()
            Exit Function
        End If

        If Me.tbFileName.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Имя архивного файла.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            Me.tbFileName.Focus()
            Exit Function
        End If

        If Me.TbFilePath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Путь к архивному файлу.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            Me.BtnFolderBrowser.Focus()
            Exit Function
        End If
        If Not System.IO.Directory.Exists(Me.TbFilePath.Text.Trim) Then
            Beep()
            MsgBox("Указан не существующий путь к архивному файлу.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            Me.TbFilePath.Focus()
            Exit Function
        End If

        If Me.chkNewDirectory.Checked AndAlso Me.tbNewDirectory.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указано наименование нового каталога.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            Me.tbNewDirectory.Focus()
            Exit Function
        End If

        If Me.TbFilePathToEM.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Путь к каталогу с ЭС.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            Me.BtnFolderBrowserEM.Focus()
            Exit Function
        End If

        If Not System.IO.Directory.Exists(Me.TbFilePathToEM.Text.Trim) Then
            Beep()
            MsgBox("Указан не существующий путь к каталогу с ЭС.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            Me.BtnFolderBrowserEM.Focus()
            Exit Function
        End If

        ' DSXml.Tables(0) and the table keyed by ts.MappingName are the same FILE_INFO table,
        ' because FillGrid sets that mapping name.
        For i = 0 To (DSXml.Tables(0).Rows.Count - 1)
            If DSXml.Tables(ts.MappingName.Trim.ToString).Rows(i).Item("SELECT_FLAG") = True Then
                CountFlagSelect = CountFlagSelect + 1
            End If
        Next

        If CountFlagSelect = 0 Then
            Beep()
            MsgBox("В списке не выбрано ни одино ЭС.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            Me.GridDoc.Focus()
            Exit Function
        End If

        CountFlagSelect = 0
        ' A selected row with an empty PR_UKEP has no matching signature file. The count only
        ' decides whether to ask, and Cancel aborts the build.
        For i = 0 To (DSXml.Tables(0).Rows.Count - 1)
            If CBool(DSXml.Tables(0).Rows(i).Item("SELECT_FLAG")) AndAlso DSXml.Tables(0).Rows(i).Item("PR_UKEP").ToString.Trim.Length = 0 Then
                CountFlagSelect = CountFlagSelect + 1
            End If
        Next

        If CountFlagSelect > 0 Then
            Beep()
            If MsgBox("Не все выбранные для архивации ЭС подписаны УКЭП." & ControlChars.NewLine & ControlChars.NewLine & _
                      "Продолжить выполнение операции?" & ControlChars.NewLine, _
                      MsgBoxStyle.Question + MsgBoxStyle.OkCancel, _
                      Me.Text) = MsgBoxResult.Cancel Then
                Check = False
                Exit Function
            End If
        End If

        Check = True

    End Function

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds DSXml from the files in strDirPath and binds it to GridDoc with a freshly
    ''' configured table style. A file is listed when its trimmed name is 32 characters long, starts
    ''' with NALKO, contains exactly one dot and has an extension other than gExpUKEP. An empty path
    ''' clears the grid and returns before any table is added, so DSXml then has no tables.
    ''' </summary>
    Public Sub FillGrid(ByVal strDirPath As String)

        Dim arrFiles As System.IO.DirectoryInfo
        Dim dt As New DataTable("FILE_INFO")
        Dim myRow As DataRow
        Dim myColumn As DataColumn

        ' The previous dataset is disposed and replaced rather than cleared, so later code that
        ' indexes Tables(0) sees only the new table.
        DSXml.Dispose()
        DSXml = New DataSet
        Me.LbCount.Text = ""
        GridDocCount = 0
        ' The selection buttons stay off during the rebuild. They are turned on at the end only
        ' when rows were found.
        Me.btnSelectAll.Enabled = False
        Me.btnUnSelectAll.Enabled = False

        If strDirPath.Trim.Length = 0 Then
            Me.GridDocCount = 0
            Me.GridDoc.DataSource = Nothing
            Exit Sub
        End If

        ' Eight columns are defined. ARJ_NAME and FileNameUKEP get no column style below, so they
        ' are carried in the table but not shown in the grid.
        myColumn = New DataColumn
        myColumn.DataType = System.Type.GetType("System.Boolean")
        myColumn.ColumnName = "SELECT_FLAG"
        myColumn.AutoIncrement = False
        myColumn.Caption = "SELECT_FLAG"
        myColumn.ReadOnly = False
        myColumn.Unique = False
        dt.Columns.Add(myColumn)

        myColumn = New DataColumn
        myColumn.DataType = System.Type.GetType("System.String")
        myColumn.ColumnName = "FileName"
        myColumn.AutoIncrement = False
        myColumn.Caption = "FileName"
        myColumn.ReadOnly = False
        myColumn.Unique = False
        dt.Columns.Add(myColumn)

        myColumn = New DataColumn
        myColumn.DataType = System.Type.GetType("System.DateTime")
        myColumn.ColumnName = "FileCreationTime"
        myColumn.AutoIncrement = False
        myColumn.Caption = "FileCreationTime"
        myColumn.ReadOnly = False
        myColumn.Unique = False
        dt.Columns.Add(myColumn)

        myColumn = New DataColumn
        myColumn.DataType = System.Type.GetType("System.DateTime")
        myColumn.ColumnName = "FileLastWriteTime"
        myColumn.AutoIncrement = False
        myColumn.Caption = "FileLastWriteTime"
        myColumn.ReadOnly = False
        myColumn.Unique = False
        dt.Columns.Add(myColumn)

        myColumn = New DataColumn
        myColumn.DataType = System.Type.GetType("System.Int64")
        myColumn.ColumnName = "FileLegth"
        myColumn.AutoIncrement = False
        myColumn.Caption = "FileLegth"
        myColumn.ReadOnly = False
        myColumn.Unique = False
        dt.Columns.Add(myColumn)

        myColumn = New DataColumn
        myColumn.DataType = System.Type.GetType("System.String")
        myColumn.ColumnName = "ARJ_NAME"
        myColumn.AutoIncrement = False
        myColumn.Caption = ""
        myColumn.ReadOnly = False
        myColumn.Unique = False
        dt.Columns.Add(myColumn)

        myColumn = New DataColumn
        myColumn.DataType = System.Type.GetType("System.String")
        myColumn.ColumnName = "PR_UKEP"
        myColumn.AutoIncrement = False
        myColumn.Caption = "PR_UKEP"
        ' PR_UKEP is read-only in the table. A new row not yet added to the table can still
        ' receive its value, which is how it is filled below.
        myColumn.ReadOnly = True
        myColumn.Unique = False
        dt.Columns.Add(myColumn)

        myColumn = New DataColumn
        myColumn.DataType = System.Type.GetType("System.String")
        myColumn.ColumnName = "FileNameUKEP"
        myColumn.AutoIncrement = False
        myColumn.Caption = "FileNameUKEP"
        myColumn.ReadOnly = False
        myColumn.Unique = False
        dt.Columns.Add(myColumn)

        DSXml.Tables.Add(dt)

        arrFiles = New System.IO.DirectoryInfo(strDirPath)

        Dim iRow As Integer = -1
        Dim myFileInfo As System.IO.FileInfo

        For Each myFileInfo In arrFiles.GetFiles()

            ' The length is checked first so Substring(0, 5) always has enough characters.
            If myFileInfo.Name.ToString.Trim.Length = 32 Then
                ' The signature extension is excluded, and a second dot rejects names like
                ' N.ext.<gExpUKEP>, so only bare message files become rows. Their signatures are
                ' then matched by CheckExistUKEP.
                If myFileInfo.Name.ToString.Trim.Substring(0, 5) = "NALKO" AndAlso _
                    myFileInfo.Name.LastIndexOf(".") >= 0 AndAlso _
                    (myFileInfo.Name.Remove(0, myFileInfo.Name.LastIndexOf(".")).ToUpper <> ("." & gExpUKEP.ToUpper)) AndAlso _
                    (myFileInfo.Name.IndexOf(".") = myFileInfo.Name.LastIndexOf(".")) Then

                    iRow = iRow + 1
                    myRow = dt.NewRow

                    Dim FileSize As Long = 0
                    ' Files of at most 5242880 bytes (5 × 1024 × 1024) start selected. Larger
                    ' files, and any whose size cannot be read, start unselected.
                    ' btnSelectAll_Click uses the same limit.
                    If SizeARJ(Me.TbFilePathToEM.Text.Trim & "\" & myFileInfo.Name.Trim, FileSize) Then
                        If FileSize <= 5242880 Then
                            myRow.Item("SELECT_FLAG") = True
                        Else
                            myRow.Item("SELECT_FLAG") = False
                        End If
                    Else
                        myRow.Item("SELECT_FLAG") = False
                    End If


                    myRow.Item("FileName") = myFileInfo.Name.ToString.Trim

                    ' A creation time with a year before 2011 is replaced by the last write time
                    ' for display.
                    If Year(myFileInfo.CreationTime) >= 2011 Then
                        myRow.Item("FileCreationTime") = myFileInfo.CreationTime
                    Else
                        myRow.Item("FileCreationTime") = myFileInfo.LastWriteTime
                    End If

                    myRow.Item("FileLastWriteTime") = myFileInfo.LastWriteTime
                    myRow.Item("FileLegth") = myFileInfo.Length

                    Dim FileUKEP As String = ""
                    ' CheckExistUKEP fills FileUKEP only on a match. With no signature, the name
                    ' stays empty and the mark is an empty string, which Check counts as unsigned.
                    myRow.Item("PR_UKEP") = IIf(CheckExistUKEP(arrFiles, myFileInfo, FileUKEP), "*", "")
                    myRow.Item("FileNameUKEP") = FileUKEP

                    dt.Rows.Add(myRow)

                End If
            End If

        Next myFileInfo


        ' Styles are cleared before binding so the old style is not applied to the new table. ts
        ' is then rebuilt and added again below.
        Me.GridDoc.TableStyles.Clear()

        GridDoc.DataSource = DSXml.Tables(0)

        tsColumnsCount = 0
        ts.GridColumnStyles.Clear()
        ' Sorting is off because other handlers index GridDoc rows and DSXml rows by the same
        ' position.
        ts.AllowSorting = False
        ' The style as a whole is read-only. The check column is changed by GridDoc_Click and the
        ' select buttons rather than by cell editing.
        ts.ReadOnly = True
        ts.ColumnHeadersVisible = True
        ts.MappingName = "FILE_INFO"
        ts.RowHeadersVisible = True
        ts.HeaderFont = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))

        ts.AlternatingBackColor = Color.LightGray

        ts.BackColor = Color.WhiteSmoke
        ts.PreferredRowHeight = 19

        Dim i As Integer

        GridDocCount = DSXml.Tables(0).Rows.Count
        ' Shows the current row out of the total. With no rows it shows 0 / 0.
        Me.LbCount.Text = IIf(GridDocCount = 0, "0", (Me.GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString

        ' Each pass creates both a text and a bool column style and adds only the one matching the
        ' column name. The loop follows the table's column order, so SELECT_FLAG becomes grid
        ' column 0, which GridDoc_Click and the select buttons depend on.
        For i = 0 To (DSXml.Tables(0).Columns.Count - 1)

            Dim myColumnText As New DataGridTextBoxColumn
            Dim myColumnBool As New DataGridBoolColumn

            myColumnText.ReadOnly = True
            myColumnText.NullText = ""
            myColumnText.Alignment = HorizontalAlignment.Left

            myColumnBool.ReadOnly = False
            myColumnBool.NullText = ""
            myColumnBool.Alignment = HorizontalAlignment.Center
            myColumnBool.AllowNull = False

            Select Case DSXml.Tables(0).Columns(i).ColumnName.Trim
                Case "SELECT_FLAG"

                    myColumnBool.HeaderText = "Включить" & vbNewLine & "в архивный" & vbNewLine & "файл"
                    myColumnBool.MappingName = "SELECT_FLAG"
                    myColumnBool.Width = 80
                    ts.GridColumnStyles.Add(myColumnBool)
                    tsColumnsCount += 1

                Case "FileName"

                    myColumnText.HeaderText = "Имя" & vbNewLine & "файла" & vbNewLine & "ЭС"
                    myColumnText.MappingName = "FileName"
                    myColumnText.Width = 370
                    myColumnText.Alignment = HorizontalAlignment.Left
                    ts.GridColumnStyles.Add(myColumnText)
                    tsColumnsCount += 1

                Case "FileCreationTime"

                    myColumnText.HeaderText = "Дата и время" & vbNewLine & "создания" & vbNewLine & "файла ЭС"
                    myColumnText.MappingName = "FileCreationTime"
                    myColumnText.Width = 120
                    myColumnText.Alignment = HorizontalAlignment.Center
                    myColumnText.Format = "dd.MM.yyyy HH:mm:ss"
                    ts.GridColumnStyles.Add(myColumnText)
                    tsColumnsCount += 1

                Case "FileLastWriteTime"

                    myColumnText.HeaderText = "Дата и время" & vbNewLine & "изменения" & vbNewLine & "файла ЭС"
                    myColumnText.MappingName = "FileLastWriteTime"
                    myColumnText.Width = 120
                    myColumnText.Alignment = HorizontalAlignment.Center
                    myColumnText.Format = "dd.MM.yyyy HH:mm:ss"
                    ts.GridColumnStyles.Add(myColumnText)
                    tsColumnsCount += 1

                Case "FileLegth"

                    myColumnText.HeaderText = "Размер" & vbNewLine & "файла" & vbNewLine & "ЭС"
                    myColumnText.MappingName = "FileLegth"
                    myColumnText.Width = 120
                    myColumnText.Alignment = HorizontalAlignment.Center
                    myColumnText.Format = "N0"
                    ts.GridColumnStyles.Add(myColumnText)
                    tsColumnsCount += 1

                Case "PR_UKEP"

                    myColumnText.HeaderText = "Признак" & vbNewLine & "наличия" & vbNewLine & "УКЭП"
                    myColumnText.MappingName = "PR_UKEP"
                    myColumnText.Width = 150
                    myColumnText.Alignment = HorizontalAlignment.Center
                    ts.GridColumnStyles.Add(myColumnText)
                    tsColumnsCount += 1

            End Select

        Next

        Me.GridDoc.TableStyles.Clear()
        Me.GridDoc.TableStyles.Add(ts)

        Me.GridDoc.Refresh()

        If DSXml.Tables(0).Rows.Count > 0 Then
            Me.btnSelectAll.Enabled = True
            Me.btnUnSelectAll.Enabled = True
            Me.btnMakeFile.Enabled = True
        Else
            Me.btnSelectAll.Enabled = False
            Me.btnUnSelectAll.Enabled = False
            Me.btnMakeFile.Enabled = False
        End If

        ' Users flagged IsAUDIT can view and select files but can never start a build.
        If BCCAS.Current.User.IsAUDIT Then
            Me.btnMakeFile.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Searches the same folder for the signature file of message aFileES. On the first match in
    ''' GetFiles order it returns True with the name in FileUKEP; otherwise it returns False and
    ''' leaves FileUKEP unchanged. The folder is listed again for each message, so the work grows
    ''' with the number of files times the number of messages.
    ''' </summary>
    Private Function CheckExistUKEP(ByVal arrFiles As IO.DirectoryInfo, ByVal aFileES As IO.FileInfo, ByRef FileUKEP As String) As Boolean

        Dim myUKEPFileInfo As System.IO.FileInfo

        For Each myUKEPFileInfo In arrFiles.GetFiles()

            ' A match has the same name up to the first dot, a remainder after it that differs
            ' from the message's extension, and gExpUKEP as its last extension. For a message
            ' "N.ext", the file "N.ext.<gExpUKEP>" matches but "N.ext" itself does not. File
            ' names without a dot are skipped, since IndexOf would return -1 and Remove would
            ' throw.
            If myUKEPFileInfo.Name.IndexOf(".") >= 0 AndAlso _
               (myUKEPFileInfo.Name.Remove(myUKEPFileInfo.Name.IndexOf("."), myUKEPFileInfo.Name.Length - myUKEPFileInfo.Name.IndexOf(".")) = _
                aFileES.Name.Remove(aFileES.Name.IndexOf("."), aFileES.Name.Length - aFileES.Name.IndexOf("."))) _
                                                            AndAlso _
               (myUKEPFileInfo.Name.Remove(0, myUKEPFileInfo.Name.IndexOf(".")) <> aFileES.Extension) AndAlso _
               (myUKEPFileInfo.Name.Remove(0, myUKEPFileInfo.Name.LastIndexOf(".")).ToUpper = "." & gExpUKEP.ToUpper) Then
                FileUKEP = myUKEPFileInfo.Name
                CheckExistUKEP = True
                Exit Function
            End If

        Next
        CheckExistUKEP = False

    End Function

    ''' <summary>
    ''' Same name rule as FillGrid minus the length check: prefix NALKO, a single dot, and an
    ''' extension other than gExpUKEP. The conditions are joined with And, so all three are
    ''' evaluated. A name shorter than five characters or without a dot raises an exception instead
    ''' of returning False.
    ''' </summary>
    Private Function IsFileES(ByVal myFileInfo As System.IO.FileInfo) As Boolean
        IsFileES = False
        If myFileInfo.Name.Substring(0, 5) = "NALKO" And _
           (myFileInfo.Name.Remove(0, myFileInfo.Name.LastIndexOf(".")).ToUpper <> ("." & gExpUKEP.ToUpper)) And _
           (myFileInfo.Name.IndexOf(".") = myFileInfo.Name.LastIndexOf(".")) Then
            IsFileES = True
        Else
            Exit Function
        End If
    End Function

    ''' <summary>
    ''' Keeps the counter label in step with the current row.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(sender As Object, e As EventArgs) Handles GridDoc.CurrentCellChanged
        Me.LbCount.Text = IIf(GridDocCount = 0, "0", (Me.GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
    End Sub

    ''' <summary>
    ''' A click in column 0 of a data row flips SELECT_FLAG through the grid indexer. Clicks
    ''' elsewhere, including headers where Row is -1, are ignored. Unlike the initial selection and
    ''' btnSelectAll_Click, no size limit is checked here.
    ''' </summary>
    Private Sub GridDoc_Click(sender As Object, e As EventArgs) Handles GridDoc.Click
        Dim ptMouse As Point = Me.GridDoc.PointToClient(MousePosition)
        Dim hti As DataGrid.HitTestInfo = Me.GridDoc.HitTest(ptMouse)
        If hti.Row >= 0 And hti.Column = 0 Then
            Me.GridDoc(hti.Row, 0) = Not CBool(Me.GridDoc(hti.Row, 0))
        End If
    End Sub

    ''' <summary>
    ''' Inserts the header row of one final archive through P788_ES_ARJ_INSERT and returns the new
    ''' FILE_ID in intFILE_ID. The daily number is taken from the archive name rather than from
    ''' tbNUM_F, so each part is stored under its own number. Return code 0 is success; codes 10, 20
    ''' and any other code, as well as an exception, set strMsgError, show it and return False.
    ''' </summary>
    Private Function AddHeadArchive(ByVal sFullPathToARJ As String,
                                    ByVal sNameFileArc As String,
                                    ByRef intFILE_ID As Integer,
                                    ByRef strMsgError As String) As Boolean

        Dim DS As New DataSet
        Dim sSQL As String
        AddHeadArchive = False

        intFILE_ID = 0
        strMsgError = ""

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Try
            sSQL = "EXECUTE P788_ES_ARJ_INSERT @BANK_ID	    = " & gBANK_ID
            ' The number is characters 28–30 of the name. ARHNALKO_ (9) + 4 + _ + 4 + _ + an
            ' 8-digit date + _ gives 28 leading characters, so for a name ending _007.arj this
            ' reads 007.
            sSQL = sSQL & ", @NUM_F        = " & sNameFileArc.Substring(28, 3)
            sSQL = sSQL & ", @DATE_F       = " & FormatDateForSQL(Me.tbDATE_F.Text.Trim).ToString
            sSQL = sSQL & ",  @DATE_O       = " & FormatDateForSQL(Me.tbDATE_O.Text.Trim).ToString
            sSQL = sSQL & ",  @ARJ_FILENAME = @ARJ_FILENAME_VALUE"
            sSQL = sSQL & ",  @ARJ_PATH     = @ARJ_PATH_VALUE"
            sSQL = sSQL & ",  @UID	        = " & BCCAS.Current.User.UID
            sSQL = sSQL & ",  @FILE_ID	    = 0 "
            sSQL = sSQL & ",  @RC           = 0"

            Dim myDataAdapter As New SqlClient.SqlDataAdapter(sSQL, gConString)
            myDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            myDataAdapter.SelectCommand.Parameters.AddWithValue("@ARJ_FILENAME_VALUE", sNameFileArc)
            myDataAdapter.SelectCommand.Parameters.AddWithValue("@ARJ_PATH_VALUE", sFullPathToARJ)
            DS.Clear()
            myDataAdapter.Fill(DS)

            ' The result comes from the first row of the first result set, in its RC and FILE_ID
            ' columns.
            Dim rc As Integer = CType(DS.Tables(0).Rows(0).Item("RC"), Integer)
            Select Case rc
                Case 0
                    intFILE_ID = CType(DS.Tables(0).Rows(0).Item("FILE_ID").ToString, Integer)
                Case 10
                    strMsgError = "Ошибка при добавлении в таблицу P788_ES_ARJ информации об архивном файле " & sNameFileArc & "." & ControlChars.NewLine & "Внимание !" & ControlChars.NewLine & "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов."
                    MsgError(strMsgError, Me.Text)
                    Exit Function
                Case 20
                    strMsgError = "Ошибка при удалении записей из таблицы P788_ES_ARJ и таблицы P788_ES_ARJ_DETAILS при обработке архивного файла " & sNameFileArc & "." & ControlChars.NewLine & "Внимание !" & ControlChars.NewLine & "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов."
                    MsgError(strMsgError, Me.Text)
                    Exit Function
                Case Else
                    strMsgError = "Необработанный код возврата : " & rc.ToString & ControlChars.NewLine & "Ошибка при добавлении в таблицу P788_ES_ARJ информации об архивном файле " & sNameFileArc & "." & ControlChars.NewLine & "Внимание !" & ControlChars.NewLine & "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов."
                    MsgError(strMsgError, Me.Text)
                    Exit Function
            End Select

        Catch ex As Exception
            strMsgError = "Ошибка при добавлении в таблицу P788_ES_ARJ информации об архивном файле " & sNameFileArc & "." & ControlChars.NewLine & "Внимание !" & ControlChars.NewLine & "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов." & ControlChars.NewLine & ex.Message
            MsgError(strMsgError, Me.Text)
            Exit Function
        Finally
            ' Exit Function runs Finally, so the shared connection is closed and the cursor reset
            ' even on the early exits inside the Select.
            gConString.Close()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try

        ' Reached only on success. MakeFileARJ restores the toolbar text cleared here when it
        ' finishes.
        Me.LbToolBar.Text = ""
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        AddHeadArchive = True

    End Function

    ''' <summary>
    ''' Stores one message file, including its full text, as a detail row of header intFILE_ID
    ''' through P788_ES_ARJ_DETAILS_INSERT. The text is read from the source folder TbFilePathToEM,
    ''' not from the work copy. Any non-zero return code or exception deletes the header through
    ''' DeleteNUM_F, shows the message and returns False. A read failure only reports, since nothing
    ''' has been written at that point.
    ''' </summary>
    Private Function AddDetailsArchive(ByVal sNameFileArc As String, ByVal myFileInfo As System.IO.FileInfo, ByVal intFILE_ID As Integer, ByRef strMsgError As String) As Boolean

        Dim DS As New DataSet
        Dim sSQL As String
        AddDetailsArchive = False

        strMsgError = ""

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim rc As Integer
        Dim sESTextOneString As String

        Try
            ' The file is read as code page 1251 text. The result is sent as nvarchar(max), size
            ' -1, so messages of any length fit.
            sESTextOneString = System.IO.File.ReadAllText(Me.TbFilePathToEM.Text.Trim & "\" & myFileInfo.Name, System.Text.Encoding.GetEncoding(1251))
        Catch ex As Exception
            strMsgError = "Ошибка при считывании информации файла ЭС с информацией о зачислении " & vbNewLine & Me.TbFilePathToEM.Text.Trim & "\" & myFileInfo.Name & vbNewLine & vbNewLine & "Внимание !" & ControlChars.NewLine & "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов."
            MsgError(strMsgError, Me.Text)
            Exit Function
        End Try

        Try
            sSQL = "EXECUTE P788_ES_ARJ_DETAILS_INSERT @BANK_ID	        = " & gBANK_ID.ToString
            sSQL = sSQL & ", @FILE_ID         = " & intFILE_ID.ToString

            ' The creation time is used unless its year is 2011 or earlier, in which case the last
            ' write time stands in. Both times are formatted dd.MM.yyyy HH:mm:ss and passed
            ' through FormatDateForSQL3.
            sSQL = sSQL & ", @D_ES            = " & FormatDateForSQL3(Format(If(myFileInfo.CreationTime.Year <= 2011, myFileInfo.LastWriteTime, myFileInfo.CreationTime), "dd.MM.yyyy HH:mm:ss"))
            sSQL = sSQL & ",  @D_ES_LAST_WRITE = " & FormatDateForSQL3(Format(myFileInfo.LastWriteTime, "dd.MM.yyyy HH:mm:ss"))
            sSQL = sSQL & ",  @SIZE_ES         = " & myFileInfo.Length.ToString
            sSQL = sSQL & ",  @ND              = @ND_VALUE"
            sSQL = sSQL & ",  @ES		       = @ES_VALUE"
            sSQL = sSQL & ",  @STATUS_CHECK	   = NULL"
            sSQL = sSQL & ",  @UID	           = " & BCCAS.Current.User.UID
            sSQL = sSQL & ",  @RC              = 0"

            Dim myDataAdapter As New SqlClient.SqlDataAdapter(sSQL, gConString)
            myDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            myDataAdapter.SelectCommand.Parameters.AddWithValue("@ND_VALUE", myFileInfo.Name)
            myDataAdapter.SelectCommand.Parameters.Add("@ES_VALUE", SqlDbType.NVarChar, -1).Value = sESTextOneString
            DS.Clear()
            myDataAdapter.Fill(DS)

            rc = CType(DS.Tables(0).Rows(0).Item("RC"), Integer)
            Select Case rc

                Case 0
                ' Code 0 falls through to the success path after the Try.
                Case 10
                    strMsgError = "Ошибка при добавлении в таблицу P788_ES_ARJ_DETAILS записи о файле ЭС с информацией о зачислении" & vbNewLine & myFileInfo.Name & vbNewLine & "входящим в архивный файл " & vbNewLine & sNameFileArc & "." & ControlChars.NewLine & vbNewLine & "Внимание !" & ControlChars.NewLine & "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов."
                    DeleteNUM_F(intFILE_ID)
                    LbToolBar.Text = ""
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    MsgError(strMsgError, Me.Text)
                    Exit Function

                Case 20
                    strMsgError = "Ошибка при конвертации содержимого файла ЭС из типа nvarchar(max) в тип varbinary(max)" & vbNewLine & myFileInfo.Name & vbNewLine & "входящим в архивный файл " & vbNewLine & sNameFileArc & "." & vbNewLine & vbNewLine & "Внимание !" & ControlChars.NewLine & "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов."
                    DeleteNUM_F(intFILE_ID)
                    LbToolBar.Text = ""
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    MsgError(strMsgError, Me.Text)
                    Exit Function

                Case 30
                    strMsgError = "Ошибка при конвертации содержимого файла ЭС из типа nvarchar(max) в тип xml" & vbNewLine & myFileInfo.Name & vbNewLine & "входящим в архивный файл " & vbNewLine & sNameFileArc & "." & vbNewLine & vbNewLine & vbNewLine & "Файл не является XML документом." & vbNewLine & vbNewLine & "Внимание !" & ControlChars.NewLine & "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов."
                    DeleteNUM_F(intFILE_ID)
                    LbToolBar.Text = ""
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    MsgError(strMsgError, Me.Text)
                    Exit Function

                ' Code 50 marks a message already in the journal, as the message text says. Like
                ' the other errors, it removes the whole header, so the archive is left out of the
                ' journal.
                Case 50
                    strMsgError = "Дублирование информации." & vbNewLine & "В Журнале регистрации архивных файлов уже есть запись о данном файле ЭС с информацией о зачислении" & vbNewLine & myFileInfo.Name & vbNewLine & "входящим в архивный файл " & vbNewLine & sNameFileArc & "." & vbNewLine & vbNewLine & "Внимание !" & ControlChars.NewLine & "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов."
                    DeleteNUM_F(intFILE_ID)
                    LbToolBar.Text = ""
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    MsgError(strMsgError, Me.Text)
                    Exit Function

                Case Else
                    strMsgError = "Необработанный код возврата : " & rc.ToString & ControlChars.NewLine & "Ошибка при добавлении в таблицу P788_ES_ARJ_DETAILS записи о файле ЭС с информацией о зачислении" & vbNewLine & myFileInfo.Name & vbNewLine & "входящим в архивный файл " & vbNewLine & sNameFileArc & "." & vbNewLine & vbNewLine & "Внимание !" & ControlChars.NewLine & "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов."
                    DeleteNUM_F(intFILE_ID)
                    LbToolBar.Text = ""
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    MsgError(strMsgError, Me.Text)
                    Exit Function

            End Select

        Catch ex As Exception
            strMsgError = "Ошибка при добавлении в таблицу P788_ES_ARJ_DETAILS записи о файле ЭС с информацией о зачислении" & vbNewLine & myFileInfo.Name & vbNewLine & "входящим в архивный файл " & vbNewLine & sNameFileArc & "." & vbNewLine & vbNewLine & "Внимание !" & ControlChars.NewLine & "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов." & ex.Message
            DeleteNUM_F(intFILE_ID)
            LbToolBar.Text = ""
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            MsgError(strMsgError, Me.Text)
            Exit Function
        Finally
            gConString.Close()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try

        Me.LbToolBar.Text = ""
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        AddDetailsArchive = True

    End Function

    ''' <summary>
    ''' Shows the proposed archive name in tbFileName, built from gBankRegNumber, the date and the
    ''' number. Placeholders stand in while the number box is empty or the date box is not exactly
    ''' 10 characters. The date is expected as dd.MM.yyyy and turned into yyyyMMdd by position:
    ''' characters 6–9, then 3–4, then 0–1.
    ''' </summary>
    Private Sub SetARJFileName()

        Dim NUM_F As String = "ххх"
        Dim Date_F As String = "YYYYMMDD"

        If Me.tbNUM_F.Text.Trim.Length > 0 Then
            ' The number is padded to three digits, so 5 becomes 005. Longer numbers are kept
            ' whole.
            NUM_F = Me.tbNUM_F.Text.Trim.PadLeft(3, "0"c)
        End If

        If Me.tbDATE_F.Text.Trim.Length = 10 Then
            Date_F = Me.tbDATE_F.Text.Substring(6, 4) & Me.tbDATE_F.Text.Substring(3, 2) & Me.tbDATE_F.Text.Substring(0, 2)
        End If

        ' gBankRegNumber must have at least nine characters. Characters 0–3 and 5–8 are taken and
        ' the character at 4 becomes an underscore, so ABCD/EFGH gives ABCD_EFGH.
        Me.tbFileName.Text = "ARHNALKO_" & gBankRegNumber.Substring(0, 4) & "_" & gBankRegNumber.Substring(5, 4) & "_" & Date_F & "_" & NUM_F & ".arj"

    End Sub

    ''' <summary>
    ''' Same pattern as SetARJFileName but without the extension and with the number passed in, so
    ''' MakeFileARJ can name each part. It needs tbDATE_F in full dd.MM.yyyy form. PadLeft never
    ''' truncates, so only numbers 1–999 give exactly three digits and a name of 31 characters
    ''' before the extension.
    ''' </summary>
    Private Function MakeARJFileName(ByVal intPartCur As Integer) As String
        MakeARJFileName = "ARHNALKO_" & gBankRegNumber.Substring(0, 4) & "_" & gBankRegNumber.Substring(5, 4) & "_" & Me.tbDATE_F.Text.Substring(6, 4) & Me.tbDATE_F.Text.Substring(3, 2) & Me.tbDATE_F.Text.Substring(0, 2) & "_" & intPartCur.ToString.Trim.PadLeft(3, "0"c)
    End Function

    ''' <summary>
    ''' Disables the inputs and buttons, Close included, while a build runs, so the form cannot be
    ''' closed mid-run.
    ''' </summary>
    Private Sub SetFormDisabled()
        GbFile.Enabled = False
        GbContent.Enabled = False
        btnMakeFile.Enabled = False
        btnJournal.Enabled = False
        btnClose.Enabled = False
        gbEM.Enabled = False
    End Sub

    Private Sub SetFormEnabled()
        GbFile.Enabled = True
        GbContent.Enabled = True
        btnMakeFile.Enabled = True
        btnJournal.Enabled = True
        btnClose.Enabled = True
        gbEM.Enabled = True
    End Sub

    ''' <summary>
    ''' The journal dialog can change stored archives, so the next free number and the grid are
    ''' refreshed when it closes.
    ''' </summary>
    Private Sub btnJournal_Click(sender As Object, e As EventArgs) Handles btnJournal.Click

        Dim frmES As New Frm788P_ES_JOURNAL
        frmES.ShowDialog()
        Me.tbNUM_F.Text = GetNextFreeNUM_F.ToString
        Me.FillGrid(Me.TbFilePathToEM.Text)

    End Sub

    ''' <summary>
    ''' Opens the folder dialog at the configured default source folder when Dir reports that the
    ''' folder exists, swallowing errors from that check. Picking a folder reloads the grid from it;
    ''' cancelling changes nothing.
    ''' </summary>
    Private Sub BtnFolderBrowserEM_Click(sender As Object, e As EventArgs) Handles BtnFolderBrowserEM.Click

        Dim Path As String = gPathToES788P_KA_Secret.Trim
        If Path.Length > 0 Then
            If Path.Substring(Path.Length - 1, 1) = "\" Then
                Path = Path.Substring(0, Path.Length - 1)
            End If
            Try
                If Dir(Path, FileAttribute.Directory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = Path
                End If
            Catch ex As Exception
            End Try

        End If
        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            If FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
                Me.TbFilePathToEM.Text = FolderBrowserDialog1.SelectedPath
                Me.FillGrid(Me.TbFilePathToEM.Text)
            End If
        End If
        FolderBrowserDialog1.Dispose()

    End Sub

    ''' <summary>
    ''' Packs one message file into its own .arj in the source folder, named after the message
    ''' without its extension, then deletes the message file and returns the archive name in
    ''' sNameARJ. If an archive of that name already exists, every file matching name.a* is deleted
    ''' first so old parts do not mix in. Returns False with a message at the first step that fails.
    ''' </summary>
    Public Function DivFile(ByVal sFullPathES As String, ByVal sNameFileES As String, ByRef sNameARJ As String) As Boolean
        'Упаковка файла ЭС в архив
        Dim sFullPathToEXE As String = ""

        ' Only the presence of ARJ32.EXE next to the program is checked here. The packing is done
        ' by VK.AddFileToArjArchive.
        If Mid(Trim(gAppBCCASPath), Len(Trim(gAppBCCASPath)), 1) = "\" Then
            sFullPathToEXE = gAppBCCASPath & "ARJ32.EXE"
        Else
            sFullPathToEXE = gAppBCCASPath & "\ARJ32.EXE"
        End If
        If Not System.IO.File.Exists(sFullPathToEXE) Then
            MsgError("Не найден файл " & sFullPathToEXE, Me.Text)
            Return (False)
        End If

        Dim sFullPathARJ As Object = Me.TbFilePathToEM.Text.Trim & "\" & System.IO.Path.GetFileNameWithoutExtension(sNameFileES) & ".arj"
        Dim sFullPathVolume As Object = Me.TbFilePathToEM.Text.Trim & "\" & System.IO.Path.GetFileNameWithoutExtension(sNameFileES) & ".a*"

        If System.IO.File.Exists(sFullPathARJ) Then
            Try
                ' Kill accepts wildcards, so name.a* removes name.arj and any other file whose
                ' extension starts with a, such as name.a01.
                Kill(sFullPathVolume)
            Catch EX As Exception
                MsgError("Ошибка при удалении уже существующего архивного файла " & vbNewLine & System.IO.Path.GetFileNameWithoutExtension(sNameFileES) & ".arj" & vbNewLine & "из каталога " & vbNewLine & Me.TbFilePathToEM.Text.Trim & vbNewLine & EX.Message, Me.Text)
                Return (False)
            End Try
        End If

        If Not VK.AddFileToArjArchive(sFullPathARJ, Me.TbFilePathToEM.Text.Trim & "\" & sNameFileES, 5000) Then
            MsgError("Ошибка при упаковке файла " & Me.TbFilePathToEM.Text.Trim & "\" & sNameFileES, Me.Text)
            Return (False)
        End If

        Try
            ' The message is deleted only after packing succeeded. If this deletion fails, both
            ' the archive and the original stay in the folder.
            Kill(Me.TbFilePathToEM.Text.Trim & "\" & sNameFileES)
        Catch EX As Exception
            MsgError("Ошибка при удалении файла " & Me.TbFilePathToEM.Text.Trim & "\" & sNameFileES, Me.Text)
            Return (False)
        End Try

        sNameARJ = System.IO.Path.GetFileName(sFullPathARJ)

        Return (True)

    End Function

    ''' <summary>
    ''' Same dialog pattern for the target folder, starting from whatever TbFilePath holds. The grid
    ''' is not reloaded, because only the destination changes.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(sender As Object, e As EventArgs) Handles BtnFolderBrowser.Click
        Dim Path As String = Me.TbFilePath.Text.Trim
        If Path.Length > 0 Then
            If Path.Substring(Path.Length - 1, 1) = "\" Then
                Path = Path.Substring(0, Path.Length - 1)
            End If
            Try
                If Dir(Path, FileAttribute.Directory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = Path
                End If
            Catch ex As Exception
            End Try

        End If
        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            If FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
                Me.TbFilePath.Text = FolderBrowserDialog1.SelectedPath
            End If
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Each edit filters the number box and recomputes the proposed archive name.
    ''' </summary>
    Private Sub tbNUM_f_TextChanged(sender As Object, e As EventArgs) Handles tbNUM_F.TextChanged
        FiltrInputNumber(Me.tbNUM_F)
        SetARJFileName()
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control instead of reaching the box. The other Enter handlers
    ''' below follow the same pattern.
    ''' </summary>
    Private Sub TxtNUM_Z_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNUM_F.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Windows.Forms.Control), True, True, True, True)
        End If
    End Sub

    Private Sub TxtDATE_Z_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_F.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Windows.Forms.Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' The date is formatted when focus leaves the box, and only then is the archive name
    ''' recomputed, since SetARJFileName needs the full 10-character form.
    ''' </summary>
    Private Sub TxtDATE_Z_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F.LostFocus
        Call FormatInputDate(Me.tbDATE_F)
        SetARJFileName()
    End Sub

    ''' <summary>
    ''' Filters the date box on each change; full formatting waits until focus leaves.
    ''' </summary>
    Private Sub TxtDATE_Z_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F.TextChanged
        Call FiltrInputDate(Me.tbDATE_F)
    End Sub

    ''' <summary>
    ''' Sets the flag on every row whose file is at most 5242880 bytes, reading the size from disk
    ''' again. Rows over the limit, or whose size cannot be read, keep their current value. The
    ''' current row is put back after the loop.
    ''' </summary>
    Private Sub btnSelectAll_Click(sender As Object, e As EventArgs) Handles btnSelectAll.Click
        Dim curCell As Integer = Me.GridDoc.CurrentRowIndex
        Dim i As Integer, FileSize As Long = 0
        For i = 0 To (Me.GridDocCount - 1)
            If SizeARJ(Me.TbFilePathToEM.Text.Trim & "\" & DSXml.Tables(0).Rows(i).Item("FileName").ToString.Trim, FileSize) Then
                If FileSize <= 5242880 Then
                    Me.GridDoc(i, 0) = True
                End If
            End If
        Next
        Me.GridDoc.CurrentRowIndex = curCell

    End Sub

    ''' <summary>
    ''' Clears every flag regardless of size and puts the current row back.
    ''' </summary>
    Private Sub btnUnSelectAll_Click(sender As Object, e As EventArgs) Handles btnUnSelectAll.Click
        Dim curCell As Integer = Me.GridDoc.CurrentRowIndex
        Dim i As Integer
        For i = 0 To (Me.GridDocCount - 1)
            Me.GridDoc(i, 0) = False
        Next
        Me.GridDoc.CurrentRowIndex = curCell
    End Sub

    Private Sub chkNewDirectory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkNewDirectory.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Windows.Forms.Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbNewDirectory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNewDirectory.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Windows.Forms.Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' The name box is enabled only while the checkbox is checked. Checking it with an empty name
    ''' fills in the current date as dd.MM.yyyy text, and unchecking clears the name, so
    ''' FillFullPathToARJ never sees a leftover name.
    ''' </summary>
    Private Sub chkNewDirectory_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNewDirectory.CheckedChanged

        Me.tbNewDirectory.Enabled = Me.chkNewDirectory.Checked

        If Me.chkNewDirectory.Checked And Me.tbNewDirectory.Text.Trim.Length = 0 Then
            Me.tbNewDirectory.Text = Format(Date.Now, "dd.MM.yyyy")
        End If

        If Me.chkNewDirectory.Checked = False Then
            Me.tbNewDirectory.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Filters the folder name on each change.
    ''' </summary>
    Private Sub tbNewDirectory_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNewDirectory.TextChanged
        Call FiltrFileName(Me.tbNewDirectory)
    End Sub

    Private Sub tbDATE_O_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_O.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Windows.Forms.Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbDATE_O_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_O.TextChanged
        Call FiltrInputDate(Me.tbDATE_O)
    End Sub

    ''' <summary>
    ''' Formats the sending date on leaving the box. This date does not affect the archive name, so
    ''' no name update follows.
    ''' </summary>
    Private Sub tbDATE_O_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_O.LostFocus
        Call FormatInputDate(Me.tbDATE_O)
    End Sub

    ''' <summary>
    ''' Takes the date picked in FrmMonth and keeps the old text when none was picked. Focus returns
    ''' to the box, so leaving it later triggers formatting and the name update.
    ''' </summary>
    Private Sub btnMonth_DATE_F_Click(sender As Object, e As EventArgs) Handles btnMonth_DATE_F.Click
        Dim nDate As String = Me.tbDATE_F.Text.Trim
        Dim frmMonth As New FrmMonth(nDate, False)
        frmMonth.ShowDialog()
        Me.tbDATE_F.Text = IIf(frmMonth.sDate.Trim.Length > 0, frmMonth.sDate.Trim, Me.tbDATE_F.Text)
        Me.tbDATE_F.Focus()
    End Sub

    ''' <summary>
    ''' Same for the sending date, except that focus is not returned to its box.
    ''' </summary>
    Private Sub btnMonth_DATE_O_Click(sender As Object, e As EventArgs) Handles btnMonth_DATE_O.Click

        Dim nDate As String = Me.tbDATE_O.Text.Trim
        Dim frmMonth As New FrmMonth(nDate, False)
        frmMonth.ShowDialog()
        Me.tbDATE_O.Text = IIf(frmMonth.sDate.Trim.Length > 0, frmMonth.sDate.Trim, Me.tbDATE_O.Text)

    End Sub

    ''' <summary>
    ''' Reads the source folder again, so files added or signed since the last load appear in the
    ''' grid.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Me.FillGrid(Me.TbFilePathToEM.Text)
    End Sub

    ''' <summary>
    ''' Writes the protocol header: protocol file, time, source and target folders, and the column
    ''' titles of the rows MakeFileARJ prints. Returns 0, or -16 after showing an error when a Print
    ''' fails.
    ''' </summary>
    Private Function MakeTitleProtokol(ByVal strNameFileProtokol As String, _
                                        ByVal intNFileProtokol As Integer, _
                                        ByVal PathToFiles As String) As Integer
        'Запись шапки протокола
        Try
            Print(intNFileProtokol, "===============================================================================================================" & Chr(13) & Chr(10))
            Print(intNFileProtokol, "Протокол формирования архивных файлов с ЭС" & Chr(13) & Chr(10))
            Print(intNFileProtokol, "===============================================================================================================" & Chr(13) & Chr(10))
            Print(intNFileProtokol, " " & Chr(13) & Chr(10))
            Print(intNFileProtokol, "Файл протокола              : " & strNameFileProtokol & Chr(13) & Chr(10))
            Print(intNFileProtokol, "Дата и время                : " & Format(Date.Now, "dd.MM.yyyy HH:mm:ss") & Chr(13) & Chr(10))
            Print(intNFileProtokol, "Каталог с ЭС                : " & Me.TbFilePathToEM.Text.Trim & Chr(13) & Chr(10))
            Print(intNFileProtokol, "Каталог с архивными файлами : " & PathToFiles & Chr(13) & Chr(10))
            Print(intNFileProtokol, " " & Chr(13) & Chr(10))
            Print(intNFileProtokol, "===============================================================================================================" & Chr(13) & Chr(10))
            Print(intNFileProtokol, "I Номер  I        Имя файла ( ЭC или УКЭП )               I       Имя архивного файла       I" & Chr(13) & Chr(10))
            Print(intNFileProtokol, "===============================================================================================================" & Chr(13) & Chr(10))
        Catch ex As Exception
            BCCAS.Message.Error("Ошибка записи в файл протокола " & strNameFileProtokol & " .", ex.Message)
            Return (-16)
        End Try
        Return (0)
    End Function

    ''' <summary>
    ''' Writes the footer with the file and archive totals. Returns 0, or -16 after an error
    ''' message. MakeFileARJ invokes it with Call and carries on whatever it returns.
    ''' </summary>
    Public Function MakeFootProtokol(ByVal strNameFileProtokol As String, _
                                        ByVal intNFileProtokol As Integer, _
                                        ByVal lngCountAll As Long, _
                                        ByVal lngCountARJ As Long) As Integer
        'Вывод в протокол итогов формирования
        Try
            Print(intNFileProtokol, "===============================================================================================================" & Chr(13) & Chr(10))
            Print(intNFileProtokol, " " & Chr(13) & Chr(10))
            Print(intNFileProtokol, "Всего обработано файлов ( ЭС и УКЭП )   : " & lngCountAll & Chr(13) & Chr(10))
            Print(intNFileProtokol, "Всего создано архивных файлов           : " & lngCountARJ & Chr(13) & Chr(10))
            Print(intNFileProtokol, " " & Chr(13) & Chr(10))
        Catch ex As Exception
            BCCAS.Message.Error("Ошибка записи в файл протокола " & strNameFileProtokol & " .", ex, "")
            Return (-16)
        End Try
        Return (0)
    End Function

    ''' <summary>
    ''' Opens the protocol of the last build in Notepad without giving it focus. Before any build it
    ''' only explains that the protocol appears after one. btnMakeFile_Click calls it directly once
    ''' the protocol file is closed.
    ''' </summary>
    Private Sub btnProtocol_Click(sender As Object, e As EventArgs) Handles btnProtocol.Click

        If Me.sFileProtokol.Length = 0 Then
            BCCAS.Message.Information("Файл протокола будет сформирован после формирования архивных файлов.", "", Me.Text)
            Exit Sub
        End If

        Try
            If System.IO.File.Exists(Me.sFileProtokol) Then
                Shell("notepad.exe " & sFileProtokol, vbNormalNoFocus)
            Else
                BCCAS.Message.Information("Файл с протоколом " & sFileProtokol & " не найден.", Me.Text)
            End If
        Catch ex As Exception
            BCCAS.Message.Information("Ошибка при открытии файла " & sFileProtokol & ControlChars.NewLine & ex.ToString, Me.Text)
        End Try

    End Sub

End Class
