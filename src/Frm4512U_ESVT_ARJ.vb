' Builds ARJ archives from the electronic message files found in a chosen directory and records
' each archive in a database journal. FillGrid_PS scans the directory into the FILE_INFO table in
' DSXml, and the grid shows that table with a checkbox column. btnMakeFile_Click runs Check, opens
' a protocol text file, then calls MakeFileARJ and MakeDetailsARJ in that order. MakeFileARJ
' copies the selected files, in batches of intPartCount, into temporary folders and archives each
' batch. MakeDetailsARJ inserts one header row per archive and one detail row per message through
' stored procedures. Both start numbering from tbNUM_F and group the selected rows the same way,
' so archive number N on disk matches header number N in the database.
Imports BCCAS
Imports System.IO
Imports System.Data.SqlClient

Public Class Frm4512U_ESVT_ARJ
    '
    '   Формирование архивных файлов с электронными сообщениями 
    '
    Private sFileProtokol As String = ""

    ''' <summary>
    ''' Holds the single FILE_INFO table that describes the scanned directory. FillGrid_PS disposes
    ''' and replaces it on every rescan, so row indexes are valid only until the next rescan.
    ''' </summary>
    Private DSXml As DataSet = New DataSet()
    ''' <summary>
    ''' Grid table style, reused across rescans. Its MappingName is set to "FILE_INFO", and Check
    ''' and MakeFileARJ look the table up by that name, so FillGrid_PS must have run before either
    ''' of them.
    ''' </summary>
    Private ts As DataGridTableStyle = New DataGridTableStyle()      '   Таблица стилей для Gride
    ''' <summary>
    ''' Number of column styles added by the last FillGrid_PS run. It is reset to zero and recounted
    ''' each time.
    ''' </summary>
    Private tsColumnsCount As Integer = 0
    ''' <summary>
    ''' Row count of the grid's table. The select-all loops and the "current / total" label depend
    ''' on it, and it is zero whenever no directory is scanned.
    ''' </summary>
    Private GridDocCount As Integer = 0
    ''' <summary>
    ''' Number of selected rows as counted by the last Check. MakeDetailsARJ uses it only as the
    ''' total in its progress text.
    ''' </summary>
    Private intCountSelectPS As Integer
    '-----------------------------------------------------------------
    Private DS_Residents As DataSet = New DataSet()
    Private DS_PS As DataSet = New DataSet()
    ''' <summary>
    ''' Rows of responsible persons loaded together with cmbFIO. cmbFIO_SelectedIndexChanged reads
    ''' this table by the combo's SelectedIndex, so item order and row order must stay aligned.
    ''' </summary>
    Private DS_FIO As DataSet = New DataSet()
    ''' <summary>
    ''' Largest number of messages put into one archive. MakeFileARJ, MakeDetailsARJ and Check all
    ''' split or warn on this same value, so changing it changes all three together.
    ''' </summary>
    Private intPartCount As Integer = 1000
    ''' <summary>
    ''' Names of the archives produced by the last MakeFileARJ call. The array always keeps one
    ''' spare empty slot at the end, so UBound equals the number of names stored.
    ''' </summary>
    Private aNameFileArc(0) As String

    ''' <summary>
    ''' Fills the form on opening: responsible persons, saved details, dates, the next free file
    ''' number and both directories. It also scans the message directory when that directory exists.
    ''' </summary>
    Private Sub Frm4512U_ESVT_ARJ_Load(ByVal sender As Object,
        ByVal e As System.EventArgs) Handles MyBase.Load     '   Ok

            ' Loads the responsible persons into both the combo and DS_FIO at once, which keeps
            ' their indexes matched.
            ReadUpolnomB(cmbFIO, DS_FIO, "FIO", "PR_4512")

            ' The saved name is set before position and phone. Setting the combo text can fire
            ' SelectedIndexChanged, which clears and refills those two boxes; assigning them
            ' afterwards keeps the saved values.
            cmbFIO.Text = ReadValueFromSetFileByBank_ID("4512U_FIO")
            tbDOLGNOST.Text = ReadValueFromSetFileByBank_ID("4512U_DOL")
            tbTELEFON.Text = ReadValueFromSetFileByBank_ID("4512U_TEL")
            '
            tbDATE_F.Text = Format(gBaseDate, "dd.MM.yyyy")
            ' The number lookup uses tbDATE_F, so the date has to be filled on the line above
            ' first. Setting the text also fires the TextChanged handler that rebuilds the file
            ' name.
            tbNUM_F.Text = GetNextFreeNUM_F().ToString
            SetARJFileName()
            ' The dispatch date defaults to one working day after the formation date, as
            ' DATE_ADD_WORK_DAYS computes it.
            tbDATE_O.Text = DATE_ADD_WORK_DAYS(1, tbDATE_F.Text)
            '
            TbFilePath.Text = gPathToESC4512U_ARJ.Trim
            ' A trailing backslash is cut so that later code can append "\" plus a name without
            ' doubling the separator. An empty setting leaves the box empty, and Check will reject
            ' that.
            If TbFilePath.Text.Length > 0 Then
                If TbFilePath.Text.Substring(TbFilePath.Text.Length - 1, 1) = "\" Then
                    TbFilePath.Text = TbFilePath.Text.Substring(0, TbFilePath.Text.Length - 1)
                End If

                ' A missing archive directory only produces a warning here. Check repeats this
                ' test before any archive is written.
                If Not Directory.Exists(TbFilePath.Text) Then
                    MsgBox("Указан не существующий путь к каталогу с архивными файлами.", vbExclamation + vbOKOnly, Text)
                End If
            End If

            TbFilePathToEM.Text = gPathToESC4512U_KA_Secret.Trim
            If TbFilePathToEM.Text.Length > 0 Then
                If TbFilePathToEM.Text.Substring(TbFilePathToEM.Text.Length - 1, 1) = "\" Then
                    TbFilePathToEM.Text = TbFilePathToEM.Text.Substring(0, TbFilePathToEM.Text.Length - 1)
                End If

                ' When the message directory is missing, the grid is never filled and the buttons
                ' that act on it are disabled. The path is left in the box so the user can correct
                ' it through the browse button.
                If Not Directory.Exists(TbFilePathToEM.Text) Then
                    MsgBox("Указан не существующий путь к каталогу для ЭC, подписанных УКЭП, сжатых методом GZIP и зашифрованных.", vbExclamation + vbOKOnly, Text)
                    btnSelectAll.Enabled = False
                    btnUnSelectAll.Enabled = False
                    btnMakeFile.Enabled = False
                Else
                    ' The grid is filled only when the path both is non-empty and exists. An empty
                    ' path leaves the grid unbound and the buttons as the designer set them.
                    FillGrid_PS(TbFilePathToEM.Text)
                End If
            End If
            cmbFIO.Focus()

            SetLabelsBold(Me)

    End Sub
    '
    '   Получение следующего свободного порядкового номера архивного файла за день
    '
    Private Function    GetNextFreeNUM_F() As Integer
        Dim    DS As DataSet = new DataSet()

        ' Returns 0 when the date box is empty or the procedure call fails. Otherwise it returns
        ' the NUM_F column of the first row the procedure returns for this bank and formation
        ' date.
        GetNextFreeNUM_F = 0      '   Ok
        If tbDATE_F.Text.Trim.Length = 0 Then
            Exit Function
        End If
        Try
            ' The date is turned into SQL text by FormatDateForSQL and concatenated into the
            ' command. The connection is closed in Finally on both the success path and the error
            ' path.
            With New SqlDataAdapter("EXECUTE U4512_ESVT_DEF_NUM_F @BANK_ID	  = " &
                                    gBANK_ID.ToString & ",  @DATE_F	  = " &
                                    FormatDateForSQL(tbDATE_F.Text.Trim), gConString)
                .SelectCommand.CommandTimeout = gCommandTimeout
                .Fill(DS)
            End With

            GetNextFreeNUM_F = Convert.ToInt32(DS.Tables(0).Rows(0).Item("NUM_F"))
            Exit Function
        Catch SQLexception As Exception
            GetNextFreeNUM_F = 0
            MsgError("Ошибка при вычислении Номера архивного файла (процедура U4512_ESVT_DEF_NUM_F)." & vbNewLine &
                    SQLexception.Message.ToString, "Сообщение об ошибке")
            Exit Function
        Finally
            gConString.Close()
        End Try
    End Function
    '
    '   Удаление заголовка архивного файла из таблицы U4512_ESVT
    '
    Public Shared Sub  DeleteNUM_F(ByVal sFileID As String)
        ' Removes the journal header with the given FILE_ID through a stored procedure.
        ' MakeDetailsARJ calls it to undo the header of the archive whose detail rows failed.
        Dim    DS As DataSet = New DataSet()
        Dim    iRC As Integer

        Try
            With New SqlDataAdapter("EXECUTE U4512_ESVT_DELETE @BANK_ID	        = " &
                                    gBANK_ID.ToString &
                                    ", @FILE_ID          = " & sFileID &
                                    ", @RC               = 0", gConString)
                .SelectCommand.CommandTimeout = gCommandTimeout
                .Fill(DS)
            End With
            ' The procedure reports its outcome in an RC column of its first row. The value 10 is
            ' shown as an error, and 0 or any other value passes silently; exceptions are reported
            ' and swallowed, so callers are never told whether the delete worked.
            iRC = DS.Tables(0).Rows(0).Item("RC")

            Select Case iRC
                Case 0          '   Нормальное завершение
                Case 10         '   Ошибка
                    MsgError("Ошибка при удалении заголовка архивного файла ежедневного обмена.", "Сообщение об ошибке")
            End Select
            Exit Sub
        Catch SQLexception As Exception
            MsgError("Ошибка при удалении заголовка архивного файла ежедневного обмена." & vbNewLine & SQLexception.Message.ToString, "Сообщение об ошибке")
            Exit Sub
        Finally
            gConString.Close()
        End Try
    End Sub
    '
    '   Формирование пути к архивным файлам
    '
    Private Sub FillFullPathToARJ(ByRef Path As String)
        ' Returns through the ByRef argument the base archive directory, optionally extended by a
        ' subdirectory.
        Path = TbFilePath.Text.Trim
        ' The subdirectory is used only when the box is checked and its trimmed name is non-empty.
        ' It is created on demand, so the first run with a new name makes the folder and later
        ' runs reuse it.
        If chkNewDirectory.Checked And tbNewDirectory.Text.Trim.Length > 0 Then
            Path += "\" & tbNewDirectory.Text.Trim
            If Not Directory.Exists(Path) Then
                '   Создаем новый каталог
                Directory.CreateDirectory(Path)
            End If
        End If
    End Sub
    '
    '   Создание архивных файлов
    '
    Private Sub btnMakeFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakeFile.Click      ' ОК
        ' Runs the whole archiving job. The order is: validate, resolve the target folder, open
        ' the protocol and write its header, disable the form, build the archives, write the
        ' journal, then report. If MakeFileARJ fails, MakeDetailsARJ is skipped and nothing is
        ' written to the journal. A failure in MakeDetailsARJ suppresses the success message, but
        ' the archives already on disk stay.
        Dim sNameFileARJ As String = ""
        Dim sPathToARJ As String = ""
        Dim iCntDoc As Integer = 0
        '
        If Check() Then
            ' This may create the new subdirectory, so the folder exists before MakeFileARJ checks
            ' for it.
            FillFullPathToARJ(sPathToARJ)
            '   Создание файла протокола
            Dim iNFileProtokol As Integer = 0
            ' Month and day are zero-padded by hand. The timestamp combines the base date with the
            ' current clock time, so base date 9 March plus 14:07 gives a name ending in ...0309
            ' followed by "1407".
            Dim yyyy As String = gBaseDate.Year.ToString
            Dim mm As String = If(gBaseDate.Month >= 10, gBaseDate.Month.ToString, "0" + gBaseDate.Month.ToString)
            Dim dd As String = If(gBaseDate.Day >= 10, gBaseDate.Day.ToString, "0" + gBaseDate.Day.ToString)
            Dim sTimeStamp As String = yyyy & mm & dd & Format(DateTime.Now, "HHmm")
            ' Two runs within the same minute on the same base date produce the same protocol file
            ' name.
            Dim strNameFileProtokol As String = gPathProtokol & "\" & "ESVT_ARJ_" & sTimeStamp & ".txt"

            ' MakeProtokol returns 0 on success and fills iNFileProtokol with the file number that
            ' Print and FileClose use afterwards.
            If MakeProtokol(strNameFileProtokol, iNFileProtokol) = 0 Then
                '   Заголовок протокола
                If MakeTitleProtokol(strNameFileProtokol, iNFileProtokol, sPathToARJ) = 0 Then
                    '-------------------------------------------------------------------------------------
                    SetFormDisabled()
                    '   Создание архивных файлов
                    If MakeFileARJ(sPathToARJ, iNFileProtokol, strNameFileProtokol) Then
                        '   Запись детальной информации в таблицы U4512_ESVT, U4512_ESVT_DETAILS
                        If MakeDetailsARJ(sPathToARJ, iNFileProtokol, strNameFileProtokol) Then
                            ' Because aNameFileArc keeps a spare trailing slot, UBound = 1 means
                            ' exactly one archive was built. It picks the singular message;
                            ' otherwise every name up to UBound - 1 is listed.
                            If UBound(aNameFileArc) = 1 Then
                                sNameFileARJ = "Архивный файл " & vbNewLine &
                                    aNameFileArc(0) & vbNewLine &
                                    "успешно сформирован и записан в каталог " & vbNewLine &
                                    sPathToARJ & "." & vbNewLine & vbNewLine &
                                    "Внимание !" & vbNewLine &
                                    "Перед отправкой в территориальное учреждение Банка России архивный файл необходимо снабдить кодом аутентификации."
                            Else
                                sNameFileARJ = "Архивные файлы: " & vbNewLine
                                For iCntDoc = 0 To UBound(aNameFileArc) - 1
                                    sNameFileARJ += "- " & aNameFileArc(iCntDoc) & vbNewLine
                                Next
                                sNameFileARJ += "успешно сформированы и записаны в каталог " & vbNewLine &
                                    sPathToARJ & "." & vbNewLine & vbNewLine &
                                    "Внимание !" & vbNewLine &
                                    "Перед отправкой в территориальное учреждение Банка России архивные файлы необходимо снабдить кодом аутентификации."
                            End If

                            MsgBox(sNameFileARJ, vbInformation + vbOKOnly, Text)
                        End If
                    Else
                        MsgBox("Архивный файл не сформирован.", vbInformation + vbOKOnly, Text)
                    End If
                    '-----------------------------------------------------------------------------------
                    tbNUM_F.Text = GetNextFreeNUM_F().ToString()
                    '   Обновление списка УК
                    FillGrid_PS(TbFilePathToEM.Text)
                    '   Закрытие файла протокола
                    FileClose(iNFileProtokol)
                    ' The path is remembered only after the protocol is closed, so the automatic
                    ' btnProtocol_Click call on the next line opens a complete file.
                    sFileProtokol = strNameFileProtokol
                    btnProtocol.Visible = True
                    btnProtocol_Click(Me, System.EventArgs.Empty)
                    '
                    SetFormEnabled()
                    '
                    Try
                        ' Saves the responsible person's details for the next opening. The keys
                        ' carry the bank ID ahead of the suffixes that the Load handler reads, and
                        ' write errors are ignored.
                        INIFILES.SetPrivateIni(gAppName, gBANK_ID.ToString & "_4512U_FIO", cmbFIO.Text, gBCCASSETFileName)
                    Catch ex As Exception
                    End Try
                    Try
                        INIFILES.SetPrivateIni(gAppName, gBANK_ID.ToString & "_4512U_DOL", tbDOLGNOST.Text, gBCCASSETFileName)
                    Catch ex As Exception
                    End Try
                    Try
                        INIFILES.SetPrivateIni(gAppName, gBANK_ID.ToString & "_4512U_TEL", tbTELEFON.Text, gBCCASSETFileName)
                    Catch ex As Exception
                    End Try
                    '-------------------------------------------------------------

                    If gPathToESC4512U_ARJ.Trim.Length = 0 Then
                        ' A directory is stored in the global setting and the settings file only
                        ' when no value was configured before. Once a path is stored, later runs
                        ' never overwrite it from here.
                        gPathToESC4512U_ARJ = TbFilePath.Text.Trim
                        Try
                            SetPath(False, "PathToESC4512U_ARJ", TbFilePath.Text.Trim)
                        Catch ex As Exception
                        End Try
                    End If
                    If gPathToESC4512U_KA_Secret.Trim.Length = 0 Then
                        gPathToESC4512U_KA_Secret = TbFilePathToEM.Text.Trim
                        Try
                            SetPath(False, "PathToESC4512U_KA_Secret", TbFilePathToEM.Text.Trim)
                        Catch ex As Exception
                        End Try
                    End If
                Else
                    ' The title could not be written, so the protocol is closed and nothing else
                    ' is done.
                    FileClose(iNFileProtokol)
                End If
            End If

        End If
    End Sub
    '
    '   Создание файла архива
    '
    Private Function MakeFileARJ(ByVal sFullPathToARJ As String, ByVal iNFileProtokol As Integer, ByVal sNameFileProtokol As String) As Boolean
        ' Creates the archive files on disk. It returns False on the first missing message, copy
        ' error, delete error or archiving error, after restoring the toolbar text and cursor and
        ' writing the reason to the protocol. A missing signature file does not stop it: the
        ' message alone is archived. On success, aNameFileArc lists the archives built, and the
        ' protocol footer records the number of messages and archives.
        Dim i As Integer = 0
        Dim sNameFileARJ As String = ""
        Dim sNameARJ_File As String = ""
        Dim sEXE_File As String = ""
        Dim sCurFile As String = ""
        Dim sFileUKEP As String = ""
        Dim sGuidFileName As String = ""
        Dim sTempDirectoryPath As String = ""

        Dim iNUM_F_FROM As Integer = 0
        Dim iNUM_F_TO As Integer = 1
        Dim iCountFilesARJ As Integer = 0

        MakeFileARJ = False

        ' The run stops early if ARJ32.EXE is not in the application folder.
        sEXE_File = gAppBCCASPath.TrimEnd("\"c, " "c) & "\ARJ32.EXE"
        If Not File.Exists(sEXE_File) Then
            Beep()
            MsgBox("Не найден файл " & sEXE_File, vbExclamation, "Сообщение об ошибке")
            Print(iNFileProtokol, "Не найден файл " & sEXE_File & vbNewLine)
            Exit Function
        End If

        ' Trailing backslashes and spaces are trimmed so that "\" plus a name can be appended
        ' below.
        sFullPathToARJ = sFullPathToARJ.TrimEnd("\"c, " "c)
        If Not Directory.Exists(sFullPathToARJ) Then
            Beep()
            MsgBox("Не найден каталог для архивных файлов " & vbNewLine & sFullPathToARJ, vbExclamation, "Сообщение об ошибке")
            Print(iNFileProtokol, "Не найден каталог для архивных файлов " & sFullPathToARJ & vbNewLine)
            Exit Function
        End If

        Cursor.Current = Cursors.WaitCursor
        Dim sToolBar As String = LbToolBar.Text()

        ' Resets the list of produced archive names to a single empty slot, keeping the spare-slot
        ' rule.
        ReDim aNameFileArc(0)

        Dim aFILE_ES(0) As String
        Dim aFILE_UKEP(0) As String
        Dim fFillArray As Boolean = True
        ' Copies the selected rows into two parallel arrays, message name and signature name, at
        ' the same index. Each ReDim adds a slot and the value is written one below the new
        ' UBound, so 3 selected rows give arrays with UBound 3 and an empty last element.
        For i = 0 To DSXml.Tables(0).Rows.Count - 1
            If DSXml.Tables(ts.MappingName.Trim.ToString).Rows(i).Item("SELECT_FLAG") = True Then
                ReDim Preserve aFILE_ES(UBound(aFILE_ES) + 1)
                aFILE_ES(UBound(aFILE_ES) - 1) = DSXml.Tables(0).Rows(i).Item("FileName").ToString.Trim
                ReDim Preserve aFILE_UKEP(UBound(aFILE_UKEP) + 1)
                aFILE_UKEP(UBound(aFILE_UKEP) - 1) = DSXml.Tables(0).Rows(i).Item("FileNameUKEP").ToString.Trim
            End If
        Next

        '   Цикл по выбранным ЭС в гриде
        iNUM_F_TO = CInt(tbNUM_F.Text.Trim)
        ' Archive numbering starts at the number in tbNUM_F. iNUM_F_FROM keeps that start for the
        ' footer count.
        iNUM_F_FROM = iNUM_F_TO
        iCountFilesARJ = 0

        LbToolBar.Text = "Проверка и архивирование " & UBound(aFILE_ES).ToString & " выбранных ЭСВТ ..."
        Application.DoEvents()

        ' The loop stops at UBound - 1 so it never touches the spare empty slot.
        For i = 0 To UBound(aFILE_ES) - 1
            sCurFile = aFILE_ES(i)
            sFileUKEP = aFILE_UKEP(i)

            ' A selected message that is no longer in the directory aborts the whole run. Archives
            ' already built for earlier batches stay on disk.
            If Not File.Exists(TbFilePathToEM.Text.Trim & "\" & sCurFile) Then
                '-------------------------------------------------------------------------------------
                Beep()
                MsgBox("Не найден файл " & sCurFile & vbNewLine &
                    "в каталоге " & TbFilePathToEM.Text.Trim & "." & vbNewLine &
                    "Архивный файл не сформирован.", vbExclamation, "Сообщение об ошибке")
                LbToolBar.Text = sToolBar
                Cursor.Current = Cursors.Default()
                Print(iNFileProtokol, "Не найден файл " & sCurFile &
                      " в каталоге " & TbFilePathToEM.Text.Trim & "." &
                      " Архивный файл не сформирован." & vbNewLine)
                Exit Function
                '-------------------------------------------------------------------------------------
            Else
                '   Проверяем наличие файла УКЭП. Если файл отсутствует - формируем архивный файл
                fFillArray = True
                ' fFillArray decides whether the signature file is copied along with the message.
                ' It is False when the row has no signature name or when that file has vanished
                ' since the scan.
                If sFileUKEP.Trim.Length > 0 Then
                    If Not File.Exists(TbFilePathToEM.Text.Trim & "\" & sFileUKEP) Then
                        fFillArray = False
                        MsgBox("Не найден файл УКЭП для электронного сообщения " & sFileUKEP, MsgBoxStyle.Information, "Предупреждающее сообщение")
                        Print(iNFileProtokol, "Не найден файл " & sFileUKEP &
                              " в каталоге " & TbFilePathToEM.Text.Trim & vbNewLine)
                    End If
                Else
                    fFillArray = False
                End If

                '   Создание подкаталога
                iCountFilesARJ = iCountFilesARJ + 1
                ' A new temporary folder with a GUID name is created at the start of each batch.
                ' An empty returned path is treated as failure.
                If iCountFilesARJ = 1 Then
                    sGuidFileName = Guid.NewGuid().ToString
                    sTempDirectoryPath = SpecialDirectory.CreateTempFolder(sGuidFileName) 'Создаем подкаталог
                    If sTempDirectoryPath.Length = 0 Then
                        Beep()
                        MsgBox("Ошибка создания подкаталога" & vbNewLine & sGuidFileName & vbNewLine & "в каталоге временных файлов." & vbNewLine & "Архивный файл не сформирован.", vbExclamation, "Сообщение об ошибке")
                        LbToolBar.Text = sToolBar
                        Cursor.Current = Cursors.Default()
                        Print(iNFileProtokol, "Ошибка создания подкаталога " & sGuidFileName & " в каталоге временных файлов." & " Архивный файл не сформирован." & vbNewLine)
                        Exit Function
                    End If
                End If

                Try
                    ' An existing file of the same name in the temporary folder is overwritten.
                    File.Copy(TbFilePathToEM.Text.Trim & "\" & sCurFile, sTempDirectoryPath & "\" & sCurFile, True)
                Catch ex As Exception
                    '-------------------------------------------------------------------------------------
                    Beep()
                    MsgBox("Ошибка копирования файла " & sCurFile & vbNewLine &
                        "из каталога " & vbNewLine & TbFilePathToEM.Text.Trim & vbNewLine &
                        "в каталог " & vbNewLine & sTempDirectoryPath & vbNewLine &
                        "Архивный файл не сформирован.", vbExclamation, "Сообщение об ошибке")
                    LbToolBar.Text = sToolBar
                    Cursor.Current = Cursors.Default()
                    Print(iNFileProtokol, "Ошибка копирования файла " & sCurFile &
                        " из каталога " & TbFilePathToEM.Text.Trim &
                        " в каталог " & sTempDirectoryPath &
                        ". Архивный файл не сформирован." & vbNewLine)
                    Exit Function
                    '-------------------------------------------------------------------------------------
                End Try
                ' Writes one protocol line: the 1-based running number padded to 8 characters, the
                ' message name, and the archive the message goes into.
                Print(iNFileProtokol, (i + 1).ToString.PadLeft(8) & "   " & sCurFile & "          " & MakeARJFileName(iNUM_F_TO) & vbNewLine)

                ' The signature copy follows the message copy, so both end up in the same batch
                ' folder and therefore the same archive.
                If fFillArray Then
                    '-----
                    Try
                        File.Copy(TbFilePathToEM.Text.Trim & "\" & sFileUKEP, sTempDirectoryPath & "\" & sFileUKEP, True)
                    Catch ex As Exception
                        '-------------------------------------------------------------------------------------
                        Beep()
                        MsgBox("Ошибка копирования файла " & sFileUKEP & vbNewLine &
                            "из каталога " & vbNewLine & TbFilePathToEM.Text.Trim & vbNewLine &
                            "в каталог " & vbNewLine & sTempDirectoryPath & vbNewLine &
                            "Архивный файл не сформирован.", vbExclamation, "Сообщение об ошибке")
                        LbToolBar.Text = sToolBar
                        Cursor.Current = Cursors.Default()
                        Print(iNFileProtokol, "Ошибка копирования файла " & sFileUKEP &
                            " из каталога " & TbFilePathToEM.Text.Trim &
                            " в каталог " & sTempDirectoryPath &
                            ". Архивный файл не сформирован." & vbNewLine)
                        Exit Function
                        '-------------------------------------------------------------------------------------
                    End Try
                End If
                '-------------------------------------------------------------
                '   Если сформировано intPartCount копий - создаем архивный файл и очищаем каталог
                If iCountFilesARJ = intPartCount Or
                        i = UBound(aFILE_ES) - 1 Then

                    ' The batch is closed when it reaches intPartCount files or when the last
                    ' selected message has been handled. With 2350 messages starting at number 5,
                    ' archives 005 and 006 each get 1000 files and 007 gets 350.
                    sNameARJ_File = MakeARJFileName(iNUM_F_TO)
                    sNameFileARJ = sFullPathToARJ.Trim & "\" & sNameARJ_File
                    '   Удаляем существующий файл, если он есть
                    If File.Exists(sNameFileARJ) Then
                        ' An archive of the same name left from an earlier run is deleted first.
                        ' If the delete fails, the run stops without archiving this batch.
                        Try
                            Kill(sNameFileARJ)
                        Catch ex As Exception
                            '-------------------------------------------------------------------------------------
                            Beep()
                            MsgBox("Ошибка удаления существующего архивного файла " & vbNewLine &
                                sNameARJ_File & vbNewLine &
                                "из каталога " & vbNewLine & sFullPathToARJ.Trim & vbNewLine &
                                "Архивный файл не сформирован." & vbNewLine & ex.Message, vbExclamation, "Сообщение об ошибке")
                            LbToolBar.Text = sToolBar
                            Cursor.Current = Cursors.Default()
                            Print(iNFileProtokol, "Ошибка удаления существующего архивного файла " &
                                sNameARJ_File & " из каталога " & sFullPathToARJ.Trim &
                                ". Архивный файл не сформирован." & vbNewLine)
                            Exit Function
                            '-------------------------------------------------------------------------------------
                        End Try
                    End If
                    '
                    If Not VK.AddFolderToArjArchive(sNameFileARJ, sTempDirectoryPath, 0,
                                                    "*.*", 0, Nothing, 0, True) Then
                        '-------------------------------------------------------------------------------------
                        Beep()
                        MsgBox("Ошибка добавления файлов в архив " & vbNewLine &
                            sNameFileARJ & vbNewLine &
                            "Архивный файл не сформирован.", vbExclamation, "Сообщение об ошибке")
                        LbToolBar.Text = sToolBar
                        Cursor.Current = Cursors.Default()
                        Print(iNFileProtokol, "Ошибка добавления файлов в архив " &
                            sNameFileARJ & ". Архивный файл не сформирован." & vbNewLine)
                        Exit Function
                        '-------------------------------------------------------------------------------------
                    End If
                    ' Records the archive name, keeping the spare slot at the end of aNameFileArc.
                    ReDim Preserve aNameFileArc(UBound(aNameFileArc) + 1)
                    aNameFileArc(UBound(aNameFileArc) - 1) = sNameARJ_File

                    '   Очищаем каталог
                    Try
                        ' Failure to delete the temporary folder is ignored, because the next
                        ' batch uses a fresh GUID folder anyway.
                        My.Computer.FileSystem.DeleteDirectory(sTempDirectoryPath, FileIO.DeleteDirectoryOption.DeleteAllContents)
                    Catch ex As Exception
                    End Try

                    ' Restarting the batch counter makes the next file open a new folder, and the
                    ' archive number moves on by one. In the 2350 example, iNUM_F_TO ends at 8,
                    ' and 8 - 5 = 3 archives go into the footer.
                    iCountFilesARJ = 0
                    iNUM_F_TO = iNUM_F_TO + 1
                    LbToolBar.Text = "Проверено и добавлено в архив " & (i + 1).ToString & " из " & UBound(aFILE_ES).ToString & " выбранных ЭСВТ ..."
                    Application.DoEvents()
                End If
                '-------------------------------------------------------------
            End If
        Next i
        '
        MakeFootProtokol(sNameFileProtokol, iNFileProtokol, UBound(aFILE_ES), iNUM_F_TO - iNUM_F_FROM)

        LbToolBar.Text = sToolBar
        Cursor.Current = Cursors.Default()
        MakeFileARJ = True
    End Function
    '
    '   Check
    '
    Private Function Check() As Boolean
        ' Checks the form fields in a fixed order. At the first problem it beeps, shows a message,
        ' focuses the offending control and returns False. It returns True only when every check
        ' passes and the user has accepted any warning about splitting or unsigned messages.
        Dim i As Integer

        Check = False
        '
        If tbNUM_F.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Порядковый номер файла за день.", vbExclamation, Text)
            tbNUM_F.Focus()
            Exit Function
        End If
        ' The number must be positive. Non-digit text is already filtered out by FiltrInputNumber
        ' on every change.
        If Convert.ToInt16(tbNUM_F.Text) <= 0 Then
            Beep()
            MsgBox("Укажите Порядковый номер файла за день > 0.", vbExclamation, Text)
            tbNUM_F.Focus()
            Exit Function
        End If

        If tbDATE_F.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Дата формирования файла.", vbExclamation, Text)
            tbDATE_F.Focus()
            Exit Function
        End If
        ' FormatDateForEqual turns dd.MM.yyyy text into values that compare in date order. The
        ' formation date may not be later than the program's base date.
        If FormatDateForEqual(tbDATE_F.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Дата формирования файла не должна превышать текущую дату.", vbExclamation, Text)
            tbDATE_F.Focus()
            Exit Function
        End If
        ' The formation date also has a fixed lower bound, the cutoff named in the message.
        If FormatDateForEqual(tbDATE_F.Text.Trim) < FormatDateForEqual("01.03.2018") Then
            Beep()
            MsgBox("Дата формирования файла не должна быть ранее даты вступления в силу Указания 181-У.", vbExclamation, Text)
            tbDATE_F.Focus()
            Exit Function
        End If
        '
        If tbDATE_O.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Дата отправления файла.", vbExclamation, Text)
            tbDATE_O.Focus()
            Exit Function
        End If
        ' The dispatch date must be equal to or later than the formation date.
        If FormatDateForEqual(tbDATE_F.Text.Trim) > FormatDateForEqual(tbDATE_O.Text.Trim) Then
            Beep()
            MsgBox("Дата отправления файла не должна быть ранее даты формирования.", vbExclamation, Text)
            tbDATE_O.Focus()
            Exit Function
        End If
        '
        If cmbFIO.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует ФИО ответственного лица.", vbExclamation, Text)
            cmbFIO.Focus()
            Exit Function
        End If
        If tbDOLGNOST.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Должность ответственного лица.", vbExclamation, Text)
            tbDOLGNOST.Focus()
            Exit Function
        End If
        If tbTELEFON.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Контактный телефон ответственного лица.", vbExclamation, Text)
            tbTELEFON.Focus()
            Exit Function
        End If
        If tbFileName.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Имя архивного файла.", vbExclamation, Text)
            tbFileName.Focus()
            Exit Function
        End If

        If TbFilePath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Путь к архивному файлу.", vbExclamation, Text)
            BtnFolderBrowser.Focus()
            Exit Function
        End If
        If Not Directory.Exists(TbFilePath.Text.Trim) Then
            Beep()
            MsgBox("Указан не существующий путь к архивному файлу.", vbExclamation, Text)
            TbFilePath.Focus()
            Exit Function
        End If
        ' A checked "new directory" box needs a name, otherwise FillFullPathToARJ would silently
        ' fall back to the base folder.
        If chkNewDirectory.Checked AndAlso tbNewDirectory.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указано наименование нового каталога.", vbExclamation, Text)
            tbNewDirectory.Focus()
            Exit Function
        End If

        If TbFilePathToEM.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Путь к каталогу с электронными сообщениями.", vbExclamation, Text)
            BtnFolderBrowserEM.Focus()
            Exit Function
        End If
        If Not Directory.Exists(TbFilePathToEM.Text.Trim) Then
            Beep()
            MsgBox("Указан не существующий путь к каталогу с электронными сообщениями.", vbExclamation, Text)
            BtnFolderBrowserEM.Focus()
            Exit Function
        End If
        '
        Dim iCountSelectPS As Integer = 0
        ' Counts the selected rows and stores the count in intCountSelectPS for MakeDetailsARJ's
        ' progress text. No selection ends the check.
        For i = 0 To DSXml.Tables(0).Rows.Count - 1
            If DSXml.Tables(ts.MappingName.Trim.ToString).Rows(i).Item("SELECT_FLAG") = True Then
                iCountSelectPS += 1
            End If
        Next
        intCountSelectPS = iCountSelectPS
        If iCountSelectPS = 0 Then
            Beep()
            MsgBox("В списке не выбрано ни одно ЭСВТ.", vbExclamation, Text)
            GridDoc.Focus()
            Exit Function
        End If
        ' More selected messages than intPartCount only triggers a confirmation. Cancel returns
        ' False and nothing is created.
        If iCountSelectPS > intPartCount Then
            Beep()
            If MsgBox("Всего выбрано " & iCountSelectPS.ToString & " электронных сообщений." & vbNewLine & vbNewLine &
                        "Будет сформировано несколько архивных файлов, содержащих не более " & intPartCount.ToString & " электроннных сообщений в каждом архивном файле." & vbNewLine & vbNewLine &
                        "Продолжить выполнение операции ?" & vbNewLine, vbOKCancel + vbQuestion, Text) = vbCancel Then

                tbNUM_F.Focus()
                Check = False
                Exit Function
            End If
        End If
        '
        Dim iCountPRUKEP As Integer = 0
        ' Counts selected rows that have a signature marker. If that count is below the selection
        ' count, at least one chosen message is unsigned, and the user must confirm before going
        ' on.
        For i = 0 To DSXml.Tables(0).Rows.Count - 1
            If DSXml.Tables(ts.MappingName.Trim.ToString).Rows(i).Item("SELECT_FLAG") = True AndAlso
                    DSXml.Tables(ts.MappingName.Trim.ToString).Rows(i).Item("PR_UKEP").ToString.Trim.Length > 0 Then
                iCountPRUKEP += 1
            End If
        Next
        If iCountPRUKEP < iCountSelectPS Then
            Beep()
            If MsgBox("Не все выбранные для архивации ЭСВТ подписаны УКЭП." & vbNewLine & vbNewLine &
                "Продолжить выполнение операции ?" & vbNewLine, vbOKCancel + vbQuestion, Text) = vbCancel Then
                Exit Function
            End If
        End If
        '
        Check = True
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object,
           ByVal e As System.EventArgs) Handles btnClose.Click      '   Ok
        Close()
    End Sub

    ''' <summary>
    ''' Rebuilds DSXml and the grid from the files in strDirPath. Only files whose names match the
    ''' message pattern are listed, each preselected and paired with its signature file if one is
    ''' found. Afterwards the select buttons and the make button are enabled only when rows exist,
    ''' and the make button stays disabled for audit users.
    ''' </summary>
    Public Sub FillGrid_PS(ByVal strDirPath As String)
        Dim stFileTable As DataTable = New DataTable("FILE_INFO")
        Dim stColumn As DataColumn
        Dim stRow As DataRow
        '
        DSXml.Dispose()
        ' The old data set is replaced, so any row index kept from before the rescan no longer
        ' applies.
        DSXml = New DataSet()
        LbCount.Text = ""
        '   Формирование грида
        GridDocCount = 0
        btnSelectAll.Enabled = False
        btnUnSelectAll.Enabled = False
        ' An empty path skips the build: the grid is unbound and the method leaves early, before
        ' the button logic at the end.
        If strDirPath.Trim.Length > 0 Then
            ' SELECT_FLAG is the only column the user changes. It feeds every later step that
            ' decides what gets archived.
            stColumn = New DataColumn()
            stColumn.DataType = System.Type.GetType("System.Boolean")
            stColumn.ColumnName = "SELECT_FLAG"
            stColumn.AutoIncrement = False
            stColumn.Caption = "SELECT_FLAG"
            stColumn.ReadOnly = False
            stColumn.Unique = False
            stFileTable.Columns.Add(stColumn)

            stColumn = New DataColumn()
            stColumn.DataType = System.Type.GetType("System.String")
            stColumn.ColumnName = "N_PS"
            stColumn.AutoIncrement = False
            stColumn.Caption = "N_PS"
            stColumn.ReadOnly = True
            ' N_PS is Unique, so two files that give the same number make Rows.Add raise a
            ' ConstraintException during the scan.
            stColumn.Unique = True
            stFileTable.Columns.Add(stColumn)

            stColumn = New DataColumn()
            stColumn.DataType = System.Type.GetType("System.String")
            stColumn.ColumnName = "FileName"
            stColumn.AutoIncrement = False
            stColumn.Caption = "FileName"
            stColumn.ReadOnly = False
            stColumn.Unique = False
            stFileTable.Columns.Add(stColumn)

            stColumn = New DataColumn()
            stColumn.DataType = System.Type.GetType("System.DateTime")
            stColumn.ColumnName = "FileCreationTime"
            stColumn.AutoIncrement = False
            stColumn.Caption = "FileCreationTime"
            stColumn.ReadOnly = False
            stColumn.Unique = False
            stFileTable.Columns.Add(stColumn)

            stColumn = New DataColumn()
            stColumn.DataType = System.Type.GetType("System.DateTime")
            stColumn.ColumnName = "FileLastWriteTime"
            stColumn.AutoIncrement = False
            stColumn.Caption = "FileLastWriteTime"
            stColumn.ReadOnly = False
            stColumn.Unique = False
            stFileTable.Columns.Add(stColumn)

            stColumn = New DataColumn()
            stColumn.DataType = System.Type.GetType("System.Int64")
            stColumn.ColumnName = "FileLegth"
            stColumn.AutoIncrement = False
            stColumn.Caption = "FileLegth"
            stColumn.ReadOnly = False
            stColumn.Unique = False
            stFileTable.Columns.Add(stColumn)

            stColumn = New DataColumn()
            stColumn.DataType = System.Type.GetType("System.String")
            stColumn.ColumnName = "PR_UKEP"
            stColumn.AutoIncrement = False
            stColumn.Caption = "PR_UKEP"
            stColumn.ReadOnly = True
            stColumn.Unique = False
            stFileTable.Columns.Add(stColumn)

            stColumn = New DataColumn()
            stColumn.DataType = System.Type.GetType("System.String")
            stColumn.ColumnName = "FileNameUKEP"
            stColumn.AutoIncrement = False
            stColumn.Caption = "FileNameUKEP"
            stColumn.ReadOnly = False
            stColumn.Unique = False
            stFileTable.Columns.Add(stColumn)

            ' FileNameUKEP is stored but given no column style below, so it travels with the row
            ' without being shown.
            DSXml.Tables.Add(stFileTable)

            Dim arrFiles As DirectoryInfo = New DirectoryInfo(strDirPath)
            Dim aFileES As FileInfo
            Dim i As Integer = -1
            Dim sN_PS As String = ""
            ' A file is listed only if its trimmed name is exactly 38 characters long, starts with
            ' "PS", does not start with "PSKR" or "PSEI", ends in ".xml" in any letter case, and
            ' does not have 5 or 6 at index 21.
            For Each aFileES In arrFiles.GetFiles()
                '   Проверка наименования сформированного файла
                If aFileES.Name.ToString.Trim.Length = 38 AndAlso
                        (aFileES.Name.ToString.Trim.Substring(0, 2) = "PS" And          '   Проверка имени файла ЭСВТ
                        aFileES.Name.ToString.Trim.Substring(21, 1) <> "5" And         '   вид контракта
                        aFileES.Name.ToString.Trim.Substring(21, 1) <> "6" And         '   вид контракта
                        aFileES.Name.ToString.Trim.Substring(0, 4) <> "PSKR" And        '   Проверка имени файла ЭСВТ
                        aFileES.Name.ToString.Trim.Substring(0, 4) <> "PSEI" And        '   Проверка имени файла ЭСВТ
                        aFileES.Name.ToString.Trim.Substring(0, 4) <> "DCEI" And        '   Проверка имени файла ЭСВТ
                        aFileES.Name.ToString.Trim.Substring(0, 4) <> "DCKR" And        '   Проверка имени файла ЭСВТ
                        aFileES.Name.ToString.Trim.Substring(34, 4).ToUpper = ".xml".ToUpper) Then '   Проверка расширения файла
                    ' An upper-case ".XML" extension is renamed on disk to lower case. The
                    ' extension check in CheckExistUKEP and the names stored here then match the
                    ' file's actual name.
                    If aFileES.Name.ToString.Trim.Substring(34, 4) = ".XML" Then
                        aFileES.MoveTo(strDirPath & "\" & aFileES.Name.Substring(0, 34) & ".xml")
                    End If
                    ' The counter is not used for the rows. It is reset to 0 when it is reused as
                    ' the column loop index below.
                    i += 1
                    stRow = stFileTable.NewRow()
                    '
                    stRow.Item("SELECT_FLAG") = True
                    '
                    sN_PS = aFileES.Name.ToString.Trim.Substring(2, 8) & "/" &
                            aFileES.Name.ToString.Trim.Substring(11, 4) & "/" &
                            aFileES.Name.ToString.Trim.Substring(16, 4) & "/" &
                            aFileES.Name.ToString.Trim.Substring(21, 1) & "/" &
                            aFileES.Name.ToString.Trim.Substring(23, 1)
                    ' The number is built from the zero-based name slices 2–9, 11–14, 16–19, 21
                    ' and 23, joined with "/". Slices "12345678", "0001", "0002", "1" and "0" give
                    ' "12345678/0001/0002/1/0".
                    stRow.Item("N_PS") = sN_PS
                    '
                    stRow.Item("FileName") = aFileES.Name.ToString.Trim
                    ' Creation times before a fixed year threshold are replaced by the last write
                    ' time.
                    If Year(aFileES.CreationTime) >= 2011 Then
                        stRow.Item("FileCreationTime") = aFileES.CreationTime
                    Else
                        stRow.Item("FileCreationTime") = aFileES.LastWriteTime
                    End If
                    stRow.Item("FileLastWriteTime") = aFileES.LastWriteTime
                    stRow.Item("FileLegth") = aFileES.Length
                    '
                    Dim sfileukep As String = ""
                    ' A star marks a found signature file, and the ByRef argument brings back its
                    ' name for FileNameUKEP. Check counts the star, and MakeFileARJ copies the
                    ' named file.
                    stRow.Item("PR_UKEP") = IIf(CheckExistUKEP(arrFiles, aFileES, sfileukep), "*", "")
                    stRow.Item("FileNameUKEP") = sfileukep
                    stFileTable.Rows.Add(stRow)
                End If
            Next aFileES

            ' The table is bound first. The style is built afterwards and attached at the end of
            ' the method.
            With GridDoc
                .TableStyles.Clear()
                .DataSource = DSXml.Tables(0)
                tsColumnsCount = 0
                ts.GridColumnStyles.Clear()
                '
                ts.AllowSorting = True
                ' The style is read-only, so a checkbox cell changes only through GridDoc_Click
                ' and the select-all buttons.
                ts.ReadOnly = True
                ts.ColumnHeadersVisible = True
                ' This mapping name ties the style to the table, and it is the name Check and
                ' MakeFileARJ use to look the table up.
                ts.MappingName = "FILE_INFO"
                ts.RowHeadersVisible = True
                ts.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
                ts.AlternatingBackColor = System.Drawing.Color.LightGray
                ts.BackColor = System.Drawing.Color.WhiteSmoke
                ts.PreferredRowHeight = 19
            End With

            ' Shows the grid position as "current row / total", with 0 in place of the current row
            ' when there are no rows.
            GridDocCount = DSXml.Tables(0).Rows.Count

            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString

            ' Adds a column style for each table column in table order. Both a text and a bool
            ' style are created each pass; only the one matching the column name is added. Columns
            ' with no Case, such as FileNameUKEP, get no style and are hidden.
            For i = 0 To DSXml.Tables(0).Columns.Count - 1
                Dim dctxt As DataGridTextBoxColumn = New DataGridTextBoxColumn()
                Dim dcchk As DataGridBoolColumn = New DataGridBoolColumn()
                '
                dctxt.ReadOnly = True
                dctxt.NullText = ""
                dctxt.Alignment = HorizontalAlignment.Left
                '
                dcchk.ReadOnly = False
                dcchk.NullText = ""
                dcchk.Alignment = HorizontalAlignment.Center
                dcchk.AllowNull = False
                ' The checkbox column is added first, because GridDoc_Click and the select-all
                ' loops address the flag as grid column 0.
                Select Case DSXml.Tables(0).Columns.Item(i).ColumnName.Trim
                    Case "SELECT_FLAG"
                        dcchk.HeaderText = "Включить" & vbNewLine & "в архивный" & vbNewLine & "файл"
                        dcchk.MappingName = "SELECT_FLAG"
                        dcchk.Width = 80
                        ts.GridColumnStyles.Add(dcchk)
                        tsColumnsCount += 1
                    Case "N_PS"
                        dctxt.HeaderText = "Номер" & vbNewLine & "УК"
                        dctxt.MappingName = "N_PS"
                        dctxt.Width = 140
                        dctxt.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(dctxt)
                        tsColumnsCount += 1
                    Case "FileName"
                        dctxt.HeaderText = "Имя" & vbNewLine & "файла" & vbNewLine & "ЭСВТ"
                        dctxt.MappingName = "FileName"
                        dctxt.Width = 240
                        dctxt.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(dctxt)
                        tsColumnsCount += 1
                    Case "FileCreationTime"
                        dctxt.HeaderText = "Дата и время" & vbNewLine & "создания" & vbNewLine & "файла ЭСВТ"
                        dctxt.MappingName = "FileCreationTime"
                        dctxt.Width = 120
                        dctxt.Alignment = HorizontalAlignment.Center
                        dctxt.Format = "dd.MM.yyyy HH:mm:ss"
                        ts.GridColumnStyles.Add(dctxt)
                        tsColumnsCount += 1
                    Case "FileLastWriteTime"
                        dctxt.HeaderText = "Дата и время" & vbNewLine & "изменения" & vbNewLine & "файла ЭСВТ"
                        dctxt.MappingName = "FileLastWriteTime"
                        dctxt.Width = 120
                        dctxt.Alignment = HorizontalAlignment.Center
                        dctxt.Format = "dd.MM.yyyy HH:mm:ss"
                        ts.GridColumnStyles.Add(dctxt)
                        tsColumnsCount += 1
                    Case "FileLegth"
                        dctxt.HeaderText = "Размер" & vbNewLine & "файла" & vbNewLine & "ЭСВТ"
                        dctxt.MappingName = "FileLegth"
                        dctxt.Width = 120
                        dctxt.Alignment = HorizontalAlignment.Center
                        dctxt.Format = "N0"
                        ts.GridColumnStyles.Add(dctxt)
                        tsColumnsCount += 1
                    Case "PR_UKEP"
                        dctxt.HeaderText = "Признак" & vbNewLine & "наличия" & vbNewLine & "УКЭП"
                        dctxt.MappingName = "PR_UKEP"
                        dctxt.Width = 150
                        dctxt.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(dctxt)
                        tsColumnsCount += 1
                End Select

            Next i

            ' Clearing and re-adding the style makes the grid pick up the rebuilt column set.
            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(ts)
            GridDoc.Refresh()
        Else
            ' Reached only when the path is empty. No table is built, so the checks that follow
            ' are skipped.
            GridDocCount = 0
            GridDoc.DataSource = Nothing
            Exit Sub
        End If
        ' The buttons follow whether any matching files were found. An empty directory disables
        ' archiving entirely.
        If DSXml.Tables(0).Rows.Count > 0 Then
            btnSelectAll.Enabled = True
            btnUnSelectAll.Enabled = True
            btnMakeFile.Enabled = True
        Else
            btnSelectAll.Enabled = False
            btnUnSelectAll.Enabled = False
            btnMakeFile.Enabled = False
        End If
        ' Audit users can browse and select, but the make button is always disabled for them.
        If Current.User.IsAUDIT Then
            btnMakeFile.Enabled = False
        End If
    End Sub
    '
    '   Проверка наличия УКЭП
    '
    Private Function CheckExistUKEP(ByVal arrFiles As DirectoryInfo, ByVal aFileES As FileInfo,
                                    ByRef FileUKEP As String) As Boolean
        Dim aFileRiod As FileInfo
        ' Lists the directory and returns the first file that counts as this message's signature.
        ' The name comes back through FileUKEP. Each call lists the directory again.
        For Each aFileRiod In arrFiles.GetFiles()
            ' A file matches when its part before the first dot equals the message's, its tail
            ' from the first dot differs from the message extension, its last extension equals "."
            ' plus gExpUKEP in any case, and it contains ".xml." or ".XML.". For a message
            ' "A.xml", "A.xml.ext" matches when gExpUKEP is "ext".
            If aFileRiod.Name.IndexOf(".") >= 0 AndAlso
                (aFileRiod.Name.Remove(aFileRiod.Name.IndexOf("."), aFileRiod.Name.Length - aFileRiod.Name.IndexOf(".")) = aFileES.Name.Remove(aFileES.Name.IndexOf("."), aFileES.Name.Length - aFileES.Name.IndexOf(".")) And
                aFileRiod.Name.Remove(0, aFileRiod.Name.IndexOf(".")) <> aFileES.Extension And
                aFileRiod.Name.Remove(0, aFileRiod.Name.LastIndexOf(".")).ToUpper = "." + gExpUKEP.ToUpper And
                    (aFileRiod.Name.IndexOf(".xml.") > 0 Or aFileRiod.Name.IndexOf(".XML.") > 0)) Then
                ' The first match ends the search, so if several candidates exist, the directory's
                ' listing order decides which one is used.
                FileUKEP = aFileRiod.Name
                Return True
            End If
        Next aFileRiod
        Return False
    End Function

    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged     '   OK
        ' Keeps the "current / total" label in step with the selected grid row.
        LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
    End Sub

    Private Sub GridDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.Click        'OK
        ' Converts the mouse position to grid coordinates to find which cell was clicked.
        Dim sPoint As Point = GridDoc.PointToClient(Control.MousePosition)
        Dim hti As DataGrid.HitTestInfo = GridDoc.HitTest(sPoint)

        ' Only a click on a data row in column 0 toggles the flag. The style is read-only, so this
        ' is how the checkbox changes on a click.
        If hti.Row >= 0 And hti.Column = 0 Then
            GridDoc.Item(hti.Row, 0) = Not CBool(GridDoc.Item(hti.Row, 0))
        End If
    End Sub
    '
    '   Insert ARJ_DETAILS
    '
    Private Function ARJ_DETAILS_INSERT(ByVal sFILE_ID As String,
                                        ByVal sRESIDENT_ID As String, ByVal sPS_ID As String,
                                        ByVal sN_PS As String, ByVal sD_ES As String,
                                        ByVal sD_ES_LAST_WRITE As String, ByVal sSIZE_ES As String,
                                        ByVal sND As String) As Boolean
        ' Inserts one detail row for a message under the given archive header. Name and file name
        ' are sent as parameters; the other values are put into the command text. It returns True
        ' only when the procedure's RC is 0. RC 10 shows an error, and any other RC returns False
        ' without a message.
        Dim DS As DataSet = New DataSet()

        Try
            ARJ_DETAILS_INSERT = False
            '
            With New SqlDataAdapter("EXECUTE U4512_ESVT_DETAILS_INSERT @BANK_ID	        = " &
                                    Current.Bank.ID.ToString &
                                    ", @FILE_ID          = " & sFILE_ID &
                                    ", @RESIDENT_ID      = " & sRESIDENT_ID &
                                    ",  @PS_ID            = " & sPS_ID &
                                    ",  @N_PC             = @N_PC_VALUE" &
                                    ",  @D_ES             = " & FormatDateForSQL3(sD_ES) &
                                    ",  @D_ES_LAST_WRITE  = " & FormatDateForSQL3(sD_ES_LAST_WRITE) &
                                    ",  @SIZE_ES          = " & sSIZE_ES &
                                    ",  @ND               = @ND_VALUE" &
                                    ",  @RC               = 0", gConString)
                ' These two values come from the file name and the grid, so they go in as bound
                ' parameters rather than as concatenated text.
                .SelectCommand.Parameters.AddWithValue("@N_PC_VALUE", sN_PS)
                .SelectCommand.Parameters.AddWithValue("@ND_VALUE", sND)
                .SelectCommand.CommandTimeout = gCommandTimeout
                .Fill(DS)
            End With

            ' The procedure reports its result as an RC column in its first row.
            Dim iRC As Integer = DS.Tables(0).Rows(0).Item("RC")

            Select Case iRC
                Case 0  '   Нормальное завершение
                    ARJ_DETAILS_INSERT = True
                Case 10
                    MsgError("Ошибка при добавлении строки-детализации архивного файла в таблицу U4512_ESVT_DETAILS.", Text)
                Case Else
            End Select

        Catch SQLexception As Exception
            ' On an exception, the formatted dates are shown before the error, and the function
            ' returns the False set at the start.
            MsgBox("D_ES = " & FormatDateForSQL3(sD_ES) & " , sD_ES_LAST_WRITE = " & FormatDateForSQL3(sD_ES_LAST_WRITE))
            MsgError("Ошибка при добавлении строки-детализации архивного файла в таблицу U4512_ESVT_DETAILS." & vbNewLine &
                    SQLexception.ToString, Text)
        Finally
            gConString.Close()
        End Try
    End Function
    '
    '   Формирование файла детальности
    '
    Public Function MakeDetailsARJ(ByVal sFilePath As String, ByVal intNFileProtokol As Integer, ByVal PathToFiles As String) As Boolean
        ' Writes the journal for the archives MakeFileARJ built. It walks the grid rows in the
        ' same order and groups them by the same intPartCount rule. It inserts a header at the
        ' start of each group and then a detail row per selected message. On a failed header it
        ' stops. On a failed detail or a failed read it deletes the current header and stops;
        ' headers already finished for earlier groups remain.
        Dim DS As DataSet = New DataSet()
        Dim sFILE_ID As Integer
        Dim i As Integer
        Dim iNUM_F As Integer = 1
        Dim iNUM_F_PART As Integer = 0
        Dim iCountProcessPS As Integer = 0
        Dim DSPS As DataSet = New DataSet()
        '
        MakeDetailsARJ = False
        '
        iNUM_F = CInt(tbNUM_F.Text.Trim)
        ' Part counting starts at the number in tbNUM_F, matching MakeFileARJ's first archive
        ' name.
        iNUM_F_PART = 0
        For i = 0 To DSXml.Tables(0).Rows.Count - 1
            ' Only rows still flagged are journaled. These must be the rows MakeFileARJ archived,
            ' so the selection has to stay unchanged between the two calls.
            If DSXml.Tables(0).Rows(i).Item("SELECT_FLAG") = True Then
                '   Выбор информации по номеру 
                DSPS.Clear()
                iCountProcessPS += 1       '   счетчик обработанных ЭС
                ' The counter runs 1 to intPartCount inside an archive. The next row makes it
                ' intPartCount + 1, which restarts it at 1 and moves to the next number; with
                ' 1000, row 1001 opens archive number start + 1.
                iNUM_F_PART += 1
                '
                If iNUM_F_PART = intPartCount + 1 Then
                    iNUM_F_PART = 1
                    iNUM_F = iNUM_F + 1
                End If

                ' The first row of each group inserts the header. It passes the dates, bank name
                ' and bank code slices, the responsible person, product name, archive name and
                ' path, and receives the new FILE_ID.
                If iNUM_F_PART = 1 Then
                    Try
                        '   Вставка заголовка архивного файла
                        With New SqlDataAdapter("EXECUTE U4512_ESVT_INSERT @BANK_ID	        = " &
                                                Current.Bank.ID.ToString &
                                                ", @NUM_F            = " & iNUM_F.ToString &
                                                ", @DATE_F           = " & FormatDateForSQL(tbDATE_F.Text.Trim).ToString &
                                                ",  @DATE_O           = " & FormatDateForSQL(tbDATE_O.Text.Trim).ToString &
                                                ",  @NAM_BANK         = @NAM_BANK_VALUE" &
                                                ",  @REGN             = '" & gBankRegNumber.Substring(0, 4) &
                                                "',  @FILB             = '" & gBankRegNumber.Substring(5, 4) &
                                                "',  @FIO              = @FIO_VALUE" &
                                                ",  @DOLGNOST	        = @DOLGNOST_VALUE" &
                                                ",  @TELEFON	        = @TELEFON_VALUE" &
                                                ",  @VERSPO	        = '" & Current.ProductName &
                                                "', @ARJFILENAME      = '" & MakeARJFileName(iNUM_F) &
                                                "',  @ARJFILEPATH      = @ARJFILEPATH_VALUE" &
                                                ",  @UID	            = " & Current.User.UID.ToString() &
                                                ",  @FILE_ID	        = 0 " &
                                                ",  @RC               = 0", gConString)

                            ' The free-text fields are bound as parameters. The bank code slices
                            ' and archive name are put in as quoted text.
                            .SelectCommand.Parameters.AddWithValue("@NAM_BANK_VALUE", gBankName.Trim)
                            .SelectCommand.Parameters.AddWithValue("@FIO_VALUE", cmbFIO.Text.Trim)
                            .SelectCommand.Parameters.AddWithValue("@DOLGNOST_VALUE", tbDOLGNOST.Text.Trim)
                            .SelectCommand.Parameters.AddWithValue("@TELEFON_VALUE", tbTELEFON.Text.Trim)
                            .SelectCommand.Parameters.AddWithValue("@ARJFILEPATH_VALUE", sFilePath.Trim)
                            .SelectCommand.CommandTimeout = gCommandTimeout
                            '   Выполнение запроса 
                            DS.Clear()
                            .Fill(DS)
                        End With

                        ' RC 10 and RC 20 abort and note in the protocol that the archive will be
                        ' missing from the journal. RC 0 yields the new FILE_ID. Any other RC
                        ' leaves sFILE_ID as it was, so details go under the previous header, or
                        ' under 0 for the first group.
                        Select Case CInt(DS.Tables(0).Rows(0).Item("RC"))
                            Case 10 '   Ошибка при обработке архивного файла ежедневного обмена
                                MsgError("Ошибка при добавлении заголовка архивного файла.", Text)
                                Print(intNFileProtokol, "Ошибка при добавлении заголовка архивного файла " & MakeARJFileName(iNUM_F) & "." & vbNewLine &
                                      "Внимание !" & vbNewLine &
                                      "Информация о данном файле будет отсутствовать в Журнале регистрации!" & vbNewLine)
                                Exit Function
                            Case 20 '   Ошибка при удалении базы архивного файла
                                MsgError("Ошибка при удалении записей из таблицы U4512_ESVT и таблицы U4512_ESVT_DETAILS.", Text)
                                Print(intNFileProtokol, "Ошибка при удалении записей из таблицы U4512_ESVT и таблицы U4512_ESVT_DETAILS при обработке архивного файла " & MakeARJFileName(iNUM_F) & "." & vbNewLine &
                                      "Внимание !" & vbNewLine &
                                      " Информация о данном файле будет отсутствовать в Журнале регистрации!" & vbNewLine)
                                Exit Function
                            Case 0  '   Нормальное завершение
                                ' Kept across loop passes, so every detail row of the group refers
                                ' to this header.
                                sFILE_ID = Convert.ToInt32(DS.Tables(0).Rows(0).Item("FILE_ID"))
                            Case Else
                        End Select

                    Catch SQLexception As Exception
                        MsgError("Ошибка при добавлении заголовка архивного файла." & vbNewLine &
                                SQLexception.ToString, Text)
                        Print(intNFileProtokol, "Ошибка при добавлении заголовка архивного файла " & MakeARJFileName(iNUM_F) & "." & vbNewLine &
                              "Внимание !" & vbNewLine &
                              "Информация о данном файле будет отсутствовать в Журнале регистрации!" & vbNewLine)
                        Exit Function
                    Finally
                        gConString.Close()
                    End Try
                End If
                '
                If Not Read_PS_BY_N_PS(DSXml.Tables(0).Rows(i).Item("N_PS").ToString, DSPS) Then
                    ' When the certificate's data cannot be read, the header inserted for the
                    ' current archive is removed before stopping.
                    Call DeleteNUM_F(sFILE_ID.ToString)
                    Print(intNFileProtokol, "Ошибка при считывании информации УК " & DSXml.Tables(0).Rows(i).Item("N_PS").ToString & ". " &
                          "Обработка архивного файла " & MakeARJFileName(iNUM_F) & "." & vbNewLine &
                          "Внимание !" & vbNewLine &
                          "Информация о данном файле будет отсутствовать в Журнале регистрации!" & vbNewLine)
                    Exit Function
                End If

                ' The creation date sent is the stored creation time when its year is above a
                ' fixed threshold, otherwise the last write time. Both dates are formatted as
                ' dd.MM.yyyy HH:mm:ss for FormatDateForSQL3.
                If Not ARJ_DETAILS_INSERT(sFILE_ID.ToString,
                                          DSPS.Tables(0).Rows(0).Item("RESIDENT_ID").ToString,
                                          DSPS.Tables(0).Rows(0).Item("PS_ID").ToString,
                                          DSXml.Tables(0).Rows(i).Item("N_PS").ToString,
                                          Format(If(DSXml.Tables(0).Rows(i).Item("FileCreationTime").Year > 2011, DSXml.Tables(0).Rows(i).Item("FileCreationTime"), DSXml.Tables(0).Rows(i).Item("FileLastWriteTime")), "dd.MM.yyyy HH:mm:ss"),
                                          Format(DSXml.Tables(0).Rows(i).Item("FileLastWriteTime"), "dd.MM.yyyy HH:mm:ss"),
                                          DSXml.Tables(0).Rows(i).Item("FileLegth").ToString,
                                          DSXml.Tables(0).Rows(i).Item("FileName").ToString) Then

                    ' A failed detail insert removes the current header, so a partly written
                    ' archive does not stay in the journal.
                    Call DeleteNUM_F(sFILE_ID.ToString)
                    Print(intNFileProtokol, "Ошибка при добавлении строки-детализации архивного файла " & MakeARJFileName(iNUM_F) & "." & vbNewLine &
                          "Внимание !" & vbNewLine &
                          "Информация о данном файле будет отсутствовать в Журнале регистрации!" & vbNewLine)
                    Exit Function
                End If

            End If
            ' Progress is updated for every grid row, selected or not. The count shown grows only
            ' on selected rows.
            LbToolBar.Text = "Запись в журнал регистрации архивных файлов: обработано " & iCountProcessPS.ToString & " из " &
                             intCountSelectPS.ToString & " выбранных для архивирования ЭСВТ"
            Application.DoEvents()
        Next i
        LbToolBar.Text = ""
        Application.DoEvents()

        MakeDetailsARJ = True
    End Function

    ''' <summary>
    ''' Shows the file name for the current number and date. Placeholders stand in while the number
    ''' is empty or the date is not a full 10-character dd.MM.yyyy.
    ''' </summary>
    Private Sub SetARJFileName()
        Dim sNum_F As String = "ххх"
        Dim sDate_F As String = "YYYYMMDD"
        ' The number is left-padded with zeros to three digits, so 7 becomes "007". Numbers of
        ' four or more digits are shown unpadded.
        If tbNUM_F.Text.Trim.Length > 0 Then sNum_F = tbNUM_F.Text.Trim.PadLeft(3, "0"c)
        ' Reorders dd.MM.yyyy into yyyyMMdd by fixed character positions.
        If tbDATE_F.Text.Trim.Length = 10 Then sDate_F = tbDATE_F.Text.Substring(6, 4) & tbDATE_F.Text.Substring(3, 2) & tbDATE_F.Text.Substring(0, 2)
        ' Takes two 4-character slices of the bank's registration number at indexes 0 and 5,
        ' skipping index 4. A value such as "AAAA/BBBB" gives "AAAA_BBBB", and the number needs at
        ' least 9 characters.
        tbFileName.Text = "PSEI_" & gBankRegNumber.Substring(0, 4) & "_" & gBankRegNumber.Substring(5, 4) & "_" & sDate_F & "_" & sNum_F & ".arj"
    End Sub

    ''' <summary>
    ''' Builds the name of archive number intPartCur in the same pattern as SetARJFileName, without
    ''' placeholders. tbDATE_F must already hold a full dd.MM.yyyy date, which Check ensures before
    ''' archiving.
    ''' </summary>
    Private Function MakeARJFileName(ByVal intPartCur As Integer) As String
        MakeARJFileName = "PSEI_" & gBankRegNumber.Substring(0, 4) & "_" & gBankRegNumber.Substring(5, 4) & "_" &
                          tbDATE_F.Text.Substring(6, 4) & tbDATE_F.Text.Substring(3, 2) & tbDATE_F.Text.Substring(0, 2) & "_" &
                          intPartCur.ToString.Trim.PadLeft(3, "0"c) & ".arj"
    End Function

    ''' <summary>
    ''' Locks the input groups and action buttons while archiving runs. Application.DoEvents calls
    ''' during the run would otherwise let the user start a second run or close the form.
    ''' </summary>
    Private Sub SetFormDisabled()
        GbFile.Enabled = False
        GbContent.Enabled = False
        GbOtv.Enabled = False
        btnMakeFile.Enabled = False
        btnJournal.Enabled = False
        btnClose.Enabled = False
        gbEM.Enabled = False
    End Sub

    ''' <summary>
    ''' Unlocks the same controls that SetFormDisabled locks. The make button is re-enabled here
    ''' even when the rescan just before found no files.
    ''' </summary>
    Private Sub SetFormEnabled()
        GbFile.Enabled = True
        GbContent.Enabled = True
        GbOtv.Enabled = True
        btnMakeFile.Enabled = True
        btnJournal.Enabled = True
        btnClose.Enabled = True
        gbEM.Enabled = True
    End Sub
    Private Sub btnJournal_Click(sender As Object, e As EventArgs) Handles btnJournal.Click
        Dim frm As Frm4512U_ESVT_JOURNAL = New Frm4512U_ESVT_JOURNAL()
        frm.ShowDialog()
        ' After the journal dialog closes, the next free number is re-read and the directory
        ' rescanned. The form then matches the database and disk state left by the dialog.
        tbNUM_F.Text = GetNextFreeNUM_F().ToString()
        FillGrid_PS(TbFilePathToEM.Text)
    End Sub

    Private Sub BtnFolderBrowserEM_Click(sender As Object, e As EventArgs) Handles BtnFolderBrowserEM.Click
        ' The dialog starts from the configured message directory, not from the text box.
        Dim sTmp As String = gPathToESC4512U_KA_Secret.Trim

        If sTmp.Length > 0 Then
            If sTmp.Substring(sTmp.Length - 1, 1) = "\" Then
                sTmp = sTmp.Substring(0, sTmp.Length - 1)
            End If
            Try
                ' Dir with vbDirectory returns a non-empty name only for an existing folder.
                ' Errors in this check are ignored and the dialog opens at its default location.
                If Dir(sTmp, vbDirectory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = sTmp
                End If
            Catch ex As Exception
            End Try
        End If

        If (FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK) Then
            If FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
                TbFilePathToEM.Text = FolderBrowserDialog1.SelectedPath
                ' A new message directory triggers an immediate rescan, so the grid always
                ' reflects the folder shown in the box.
                FillGrid_PS(TbFilePathToEM.Text)
            End If
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click      ' ОК
        ' The dialog starts from the folder currently typed in the box. Choosing a folder only
        ' updates the box; it is checked later by Check.
        Dim sTmp As String = TbFilePath.Text.Trim
        '
        If sTmp.Length > 0 Then
            If sTmp.Substring(sTmp.Length - 1, 1) = "\" Then
                sTmp = sTmp.Substring(0, sTmp.Length - 1)
            End If
            Try
                If Dir(sTmp, vbDirectory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = sTmp
                End If
            Catch ex As Exception
            End Try
        End If

        If (FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK) Then
            If FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
                TbFilePath.Text = FolderBrowserDialog1.SelectedPath
            End If
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    Private Sub tbNUM_f_TextChanged(sender As Object, e As EventArgs) Handles tbNUM_F.TextChanged
        ' Filters the typed number and refreshes the displayed archive name on every change.
        FiltrInputNumber(tbNUM_F)
        SetARJFileName()
    End Sub

    Private Sub TxtNUM_Z_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNUM_F.KeyDown         '   Ok
        ' Enter moves focus to the next control in tab order instead of being passed to the box.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub TxtDATE_Z_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_F.KeyDown         '   Ok
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbFIO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIO.KeyDown           '   Ok
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub TxtDOLGNOST_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDOLGNOST.KeyDown         '   Ok
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtTELEFON_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbTELEFON.KeyDown      '   Ok
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter in the phone box goes back to the number box, not to the next control in tab
            ' order.
            tbNUM_F.Focus()
        End If
    End Sub
    '
    '   Уход из поля ввода
    '
    Private Sub TxtDATE_Z_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F.LostFocus
        ' The date is normalized when focus leaves, and the file name is then rebuilt from the
        ' formatted value.
        FormatInputDate(tbDATE_F, True)
        SetARJFileName()
    End Sub
    '
    '   Проверка ввода
    '
    Private Sub TxtDATE_Z_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F.TextChanged
        ' Filters the date while typing. The name is refreshed only on LostFocus, when the date is
        ' complete.
        FiltrInputDate(tbDATE_F)
    End Sub
    '
    '   Выбрать все документы
    '
    Private Sub btnSelectAll_Click(sender As Object, e As EventArgs) Handles btnSelectAll.Click
        Dim j As Integer = 0
        ' Sets the flag in column 0 for every row through the grid, then restores the row that was
        ' current before the loop.
        Dim i As Integer = GridDoc.CurrentRowIndex

        For j = 0 To GridDocCount - 1
            GridDoc.Item(j, 0) = True
        Next

        GridDoc.CurrentRowIndex = i
    End Sub
    '
    '   Отменить выбор всех документов
    '
    Private Sub btnUnSelectAll_Click(sender As Object, e As EventArgs) Handles btnUnSelectAll.Click
        Dim j As Integer = 0
        ' Clears every flag in column 0 and puts the current row back afterwards.
        Dim i As Integer = GridDoc.CurrentRowIndex
        '
        For j = 0 To GridDocCount - 1
            GridDoc.Item(j, 0) = False
        Next
        '
        GridDoc.CurrentRowIndex = i
    End Sub
    '
    '                   ОБРАБОТКА СОБЫТИЙ В ФОРМЕ
    '
    Private Sub chkNewDirectory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkNewDirectory.KeyDown           '   Ok
        '   Обработка события - нажатие ввода
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbNewDirectory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNewDirectory.KeyDown           '   Ok
        '   Обработка события - нажатие ввода
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub chkNewDirectory_CheckedChanged(sender As Object, e As EventArgs) Handles chkNewDirectory.CheckedChanged
        ' The name box can be edited only while the checkbox is ticked. Ticking it with an empty
        ' box fills in today's date as dd.MM.yyyy.
        tbNewDirectory.Enabled = chkNewDirectory.Checked
        If chkNewDirectory.Checked And tbNewDirectory.Text.Trim.Length = 0 Then tbNewDirectory.Text = Format(DateTime.Now, "dd.MM.yyyy")
        ' Unticking clears the name, so FillFullPathToARJ falls back to the base folder.
        If Not chkNewDirectory.Checked Then tbNewDirectory.Text = ""
    End Sub

    Private Sub tbNewDirectory_TextChanged(sender As Object, e As EventArgs) Handles tbNewDirectory.TextChanged
        ' Filters the typed folder name through FiltrFileName before it is joined to the path.
        FiltrFileName(tbNewDirectory)
    End Sub

    Private Sub tbDATE_O_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDATE_O.KeyDown
        '   Обработка события - нажатие ввода
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbDATE_O_TextChanged(sender As Object, e As EventArgs) Handles tbDATE_O.TextChanged
        FiltrInputDate(tbDATE_O)
    End Sub

    Private Sub tbDATE_O_LostFocus(sender As Object, e As EventArgs) Handles tbDATE_O.LostFocus
        ' Normalizes the dispatch date when focus leaves it. The file name does not use this date,
        ' so it is not refreshed.
        FormatInputDate(tbDATE_O, True)
    End Sub
    '   ОБРАБОТКА СОБЫТИЙ В ФОРМЕ
    '-------------------------------------------------------------------------------
    Private Sub cmbFIO_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFIO.SelectedIndexChanged
        Dim intTmp As Integer = 0

        ' Both boxes are cleared first. A selection with no position or phone, or no selection at
        ' all, leaves them empty.
        tbTELEFON.Text = ""
        tbDOLGNOST.Text = ""

        intTmp = cmbFIO.SelectedIndex

        ' A negative index means the text matches no list item, so there is no DS_FIO row to read.
        If intTmp < 0 Then Exit Sub

        ' Null values are skipped, leaving that box empty.
        If Not IsDBNull(DS_FIO.Tables(0).Rows(intTmp).Item("TEL")) Then
            tbTELEFON.Text = DS_FIO.Tables(0).Rows(intTmp).Item("TEL").ToString.Trim
        End If

        If Not IsDBNull(DS_FIO.Tables(0).Rows(intTmp).Item("DOL")) Then
            tbDOLGNOST.Text = DS_FIO.Tables(0).Rows(intTmp).Item("DOL").ToString.Trim
        End If

    End Sub

    Private Sub btnMonth_DATE_F_Click(sender As Object, e As EventArgs) Handles btnMonth_DATE_F.Click
        Dim sDate As String = tbDATE_F.Text.Trim
        Dim frmMonth As FrmMonth = New FrmMonth(sDate, False)
        ' FrmMonth opens with the current date and returns its choice in sDate. An empty choice
        ' keeps the existing text.
        frmMonth.ShowDialog()

        tbDATE_F.Text = IIf(frmMonth.sDate.Trim.Length > 0, frmMonth.sDate.Trim, tbDATE_F.Text)
        ' Focus goes back to the date box, so leaving it later triggers LostFocus, which formats
        ' the date and rebuilds the archive name.
        tbDATE_F.Focus()
    End Sub

    Private Sub btnMonth_DATE_O_Click(sender As Object, e As EventArgs) Handles btnMonth_DATE_O.Click
        Dim sDate As String = tbDATE_O.Text.Trim
        Dim frmMonth As FrmMonth = New FrmMonth(sDate, False)
        frmMonth.ShowDialog()

        ' Same as the formation-date picker, but focus is not moved.
        tbDATE_O.Text = IIf(frmMonth.sDate.Trim.Length > 0, frmMonth.sDate.Trim, tbDATE_O.Text)
    End Sub

    Private Function MakeTitleProtokol(ByVal strNameFileProtokol As String, ByVal intNFileProtokol As Integer, ByVal PathToFiles As String) As Integer
        ' Writes the protocol header: file name, current time, source and target folders, then the
        ' column titles. It returns 0 on success and -16 after reporting a write error.
        Try
            Print(intNFileProtokol, "===============================================================================================================" & vbNewLine)
            Print(intNFileProtokol, "     Протокол формирования архивных файлов с электронными сообщениями (код вида Контракта 1, 2, 3, 4 и 9)" & vbNewLine)
            Print(intNFileProtokol, "===============================================================================================================" & vbNewLine)
            Print(intNFileProtokol, " " & vbNewLine)
            Print(intNFileProtokol, "Файл протокола              : " & strNameFileProtokol & vbNewLine)
            Print(intNFileProtokol, "Дата и время                : " & Format(DateTime.Now, "dd.MM.yyyy HH:mm:ss") & vbNewLine)
            Print(intNFileProtokol, "Каталог с ЭСВТ              : " & TbFilePathToEM.Text.Trim & vbNewLine)
            Print(intNFileProtokol, "Каталог с архивными файлами : " & PathToFiles & vbNewLine)
            Print(intNFileProtokol, " " & vbNewLine)
            Print(intNFileProtokol, "===============================================================================================================" & vbNewLine)
            ' The column titles match the per-message lines MakeFileARJ prints: running number,
            ' message file name, archive name.
            Print(intNFileProtokol, "I Номер  I            Имя Файла                         I          " & "Имя архивного файла                    " & vbNewLine)
            Print(intNFileProtokol, "===============================================================================================================" & vbNewLine)
        Catch ex As Exception
            BCCAS.Message.Error("Ошибка записи в файл протокола " & strNameFileProtokol & " .", ex, "")
            Return -16
        End Try
        Return 0
    End Function

    Public Function MakeFootProtokol(ByVal strNameFileProtokol As String, ByVal intNFileProtokol As Integer,
                                     ByVal lngCountAll As Long, ByVal lngCountARJ As Long) As Integer
        ' Writes the totals after the per-message lines. It returns 0, or -16 after reporting a
        ' write error; MakeFileARJ does not check the return value.
        Try
            Print(intNFileProtokol, "===============================================================================================================" & vbNewLine)
            Print(intNFileProtokol, " " & vbNewLine)
            ' The first total is the number of selected messages, and the second is the number of
            ' archives built in this run.
            Print(intNFileProtokol, "Всего обработано документов    : " & lngCountAll & vbNewLine)
            Print(intNFileProtokol, "Всего создано архивных файлов  : " & lngCountARJ & vbNewLine)
            Print(intNFileProtokol, " " & vbNewLine)
        Catch ex As Exception
            BCCAS.Message.Error("Ошибка записи в файл протокола " & strNameFileProtokol & " .", ex, "")
            Return -16
        End Try
        Return 0
    End Function

    Private Sub btnProtocol_Click(sender As Object, e As EventArgs) Handles btnProtocol.Click
        ' An empty path means no run has finished in this session, so there is nothing to open
        ' yet.
        If sFileProtokol.Length = 0 Then
            BCCAS.Message.Information("Файл протокола будет сформирован после формирования архивных файлов.", "", Text)
            Exit Sub
        End If
        Try
            If File.Exists(sFileProtokol) Then
                ' The protocol is opened in Notepad without taking focus. A file deleted in the
                ' meantime gives a message instead.
                Shell("notepad.exe " & sFileProtokol, AppWinStyle.NormalNoFocus)
            Else
                BCCAS.Message.Information("Файл с протоколом " & sFileProtokol & " не найден.", Text)
            End If
        Catch ex As Exception
            BCCAS.Message.Information("Ошибка при открытии файла " & sFileProtokol & ControlChars.CrLf & ex.ToString(), Text)
        End Try
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        ' Rescans the message directory. Selections made before the rescan are lost, because every
        ' row starts selected again.
        Call FillGrid_PS(TbFilePathToEM.Text)
    End Sub
End Class
