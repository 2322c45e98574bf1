' Builds ARJ archives from selected query files whose names begin with UKDT, copies them to an
' archive folder, and records each archive and its contents in the database through stored
' procedures. On load the form reads the configured folders, lists candidate files in a DataGrid
' with a check column, and asks the database for the next free daily number. btnMakeFile_Click
' runs Check, opens a text protocol, and calls MakeFileARJ. MakeFileARJ stages files in two GUID
' temp folders, archives and converts the volumes, copies them out, and writes journal rows via
' AddHeadArchive and AddDetailsArchive. State is shared through DSXml, the table style ts,
' aNameFileArc, and the protocol file number that is passed down the calls.
Imports System.IO
Imports BCCAS

Public Class Frm788P_ZAPROS_ARJ

    ''' <summary>
    ''' Full path of the protocol written by the most recent btnMakeFile_Click run. It stays empty
    ''' until then, and btnProtocol_Click treats that emptiness as "no protocol yet".
    ''' </summary>
    Private sFileProtokol As String = ""
    ''' <summary>
    ''' Holds the single FILE_INFO table built by FillGrid. Each refill disposes and replaces it, so
    ''' nothing should keep a reference to an older table. Check and MakeFileARJ read selection
    ''' flags from it and need FillGrid to have added the table first.
    ''' </summary>
    Private DSXml As New DataSet
    ''' <summary>
    ''' Table style reused across refills. Its MappingName is set to FILE_INFO, the same name as the
    ''' table, and Check and MakeFileARJ look the table up by that name, so the two must stay equal.
    ''' </summary>
    Private ts As New DataGridTableStyle
    ''' <summary>
    ''' Counts the column styles FillGrid adds; it is reset to 0 before each rebuild.
    ''' </summary>
    Private tsColumnsCount As System.Int32 = 0
    ''' <summary>
    ''' Row count of the current grid table. The select and unselect loops run from 0 to
    ''' GridDocCount - 1, and LbCount shows it as the total.
    ''' </summary>
    Private GridDocCount As System.Int32 = 0

    ''' <summary>
    ''' Names of the archive files produced by the last MakeFileARJ call. The array always keeps one
    ''' spare slot at the end, so UBound equals the number of names: starting from (0) there are
    ''' none, and after one ReDim Preserve to (1) the name sits at index 0. btnMakeFile_Click relies
    ''' on this when it tests UBound = 1 for a single archive.
    ''' </summary>
    Private aNameFileArc(0) As String

    Private Sub Frm788P_ZAPROS_ARJ_Load(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) Handles MyBase.Load

        ' The date must be filled before GetNextFreeNUM_F runs, because that function returns 0
        ' when the date box is empty. Assigning tbNUM_F.Text raises its TextChanged handler, which
        ' also rebuilds the archive name.
        tbDATE_F.Text = Format(gBaseDate, "dd.MM.yyyy")
        tbNUM_F.Text = GetNextFreeNUM_F().ToString

        ' Called explicitly once both number and date are set, so tbFileName reflects the final
        ' values even if the TextChanged pass ran with partial input.
        Call SetARJFileName()

        tbDATE_O.Text = tbDATE_F.Text

        ' A trailing backslash is stripped so later code can append "\" and a file name without
        ' doubling the separator. A missing directory only produces a warning here; Check blocks
        ' the run later.
        TbFilePath.Text = gPathToZAPROS788P_ARJ.Trim
        If TbFilePath.Text.Length > 0 Then
            If TbFilePath.Text.Substring(TbFilePath.Text.Length - 1, 1) = "\" Then
                TbFilePath.Text = TbFilePath.Text.Substring(0, TbFilePath.Text.Length - 1)
            End If

            If System.IO.Directory.Exists(TbFilePath.Text) = False Then
                MsgBox("Указан не существующий путь к каталогу с архивными файлами.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            End If
        End If

        ' Same normalisation for the source folder of query files. If it is missing, the selection
        ' and make buttons are disabled and the grid is not filled. When the configured path is
        ' empty, neither branch runs and the grid stays empty until the user browses to a folder.
        TbFilePathToEM.Text = gPathToZAPROS788P_KA_Secret.Trim
        If TbFilePathToEM.Text.Length > 0 Then
            If TbFilePathToEM.Text.Substring(TbFilePathToEM.Text.Length - 1, 1) = "\" Then
                TbFilePathToEM.Text = TbFilePathToEM.Text.Substring(0, TbFilePathToEM.Text.Length - 1)
            End If
            If System.IO.Directory.Exists(TbFilePathToEM.Text) = False Then
                MsgBox("Указан не существующий путь к каталогу с запросами, снабжёнными КА и зашифрованными.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                btnSelectAll.Enabled = False
                btnUnSelectAll.Enabled = False
                btnMakeFile.Enabled = False
            Else
                FillGrid(TbFilePathToEM.Text)
            End If

        End If

        tbNUM_F.Focus()

        SetLabelsBold(Me)
    End Sub

    ''' <summary>
    ''' Asks stored procedure P788_QUERY_ARJ_DEF_NUM_F for the next daily archive number for this
    ''' bank and the date in tbDATE_F, reading column NUM_F from the first row of the first result
    ''' table. It yields 0 when the date box is empty, or when the call or the conversion fails
    ''' (after showing an error). Check rejects 0, so a failure stops archiving until the user
    ''' enters a positive number.
    ''' </summary>
    Private Function GetNextFreeNUM_F() As Integer
        Dim ResultNUM_NF As Integer
        Dim DsT As DataSet
        Dim Sqltext As System.String
        Dim cmdText As System.String

        DsT = New DataSet

        ResultNUM_NF = 0

        If tbDATE_F.Text.Trim.Length > 0 Then
            Try
                Sqltext = "EXECUTE P788_QUERY_ARJ_DEF_NUM_F @BANK_ID	  = "
                ' The date goes through FormatDateForSQL and is then concatenated, together with
                ' the bank id, into the EXECUTE text.
                cmdText = Sqltext & gBANK_ID.ToString & ",  @DATE_F	  = " & FormatDateForSQL(tbDATE_F.Text.Trim)

                Dim da As New System.Data.SqlClient.SqlDataAdapter(cmdText, gConString)
                da.SelectCommand.CommandTimeout = gCommandTimeout
                da.Fill(DsT)

                ResultNUM_NF = Convert.ToInt32(DsT.Tables(0).Rows(0).Item("NUM_F"))

            Catch ex As System.Exception
                ResultNUM_NF = 0
                MsgError("Ошибка при вычислении Номера архивного файла (процедура P788_QUERY_ARJ_DEF_NUM_F)." & ControlChars.CrLf & ex.Message.ToString, "Сообщение об ошибке")
            Finally
                ' Closing gConString in Finally means both the success path and the error path end
                ' with it closed.
                gConString.Close()
            End Try
        End If

        Return ResultNUM_NF
    End Function

    ''' <summary>
    ''' Removes the journal record of one archive through P788_QUERY_ARJ_DELETE, passing the file id
    ''' as a parameter. It is Shared and touches no form state. AddDetailsArchive calls it to drop
    ''' the header written by AddHeadArchive when a detail insert fails. The procedure answers
    ''' through column RC of its first row: 0 passes, 10 shows an error box, and any other nonzero
    ''' code passes without a message. Exceptions are caught and shown, not rethrown.
    ''' </summary>
    Public Shared Sub DeleteNUM_F(ByVal sFileID As System.String)
        Dim DsT As DataSet
        Dim cmdText As System.String
        Dim RC As Integer

        DsT = New DataSet

        Try

            cmdText = "EXECUTE P788_QUERY_ARJ_DELETE @BANK_ID	        = " _
                        & gBANK_ID.ToString & ", @FILE_ID          = @pFILE_ID" & ", @RC               = 0"

            Dim da As New System.Data.SqlClient.SqlDataAdapter(cmdText, gConString)
            ' An Integer FILE_ID from AddDetailsArchive arrives here as text through Visual
            ' Basic's implicit conversion to the String parameter.
            da.SelectCommand.Parameters.AddWithValue("@pFILE_ID", sFileID)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DsT)

            RC = CType(DsT.Tables(0).Rows(0).Item("RC"), Integer)

            If RC <> 0 Then
                Select Case RC
                    Case 10
                        MsgError("Ошибка при удалении информации об архивном файле.", "Сообщение об ошибке")
                End Select
            End If

        Catch ex As System.Exception
            MsgError("Ошибка при удалении информации об архивном файле." & ControlChars.CrLf & ex.Message.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Returns the destination folder through ByRef Path. It is the trimmed archive path, or that
    ''' path plus the user's new subfolder when the checkbox is on and the name is not blank. For
    ''' example, base folder X with new name N yields X\N. The subfolder is created here if absent,
    ''' before MakeFileARJ checks that the destination exists.
    ''' </summary>
    Private Sub FillFullPathToARJ(ByRef Path As String)
        Path = TbFilePath.Text.Trim

        If chkNewDirectory.Checked And tbNewDirectory.Text.Trim.Length > 0 Then

            Path = Path & "\" & tbNewDirectory.Text.Trim
            If System.IO.Directory.Exists(Path) = False Then
                System.IO.Directory.CreateDirectory(Path)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Drives one archiving run in this order: validate, resolve the destination, open and title
    ''' the protocol, disable the form, and run MakeFileARJ. It then reports, refreshes the number
    ''' and grid, closes and shows the protocol, re-enables the form, and saves any folder paths
    ''' that were not configured. The protocol file number opened by MakeProtokol is passed to every
    ''' writer and closed only here.
    ''' </summary>
    Private Sub btnMakeFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakeFile.Click
        Dim sMsg As String = ""
        Dim sFullPathToARJArchive As String = ""
        Dim intZ As Integer = 0
        Dim nReturn As Integer
        Dim iNFileProtokol As Integer = 0
        Dim iResult As Integer
        Dim sDate4FileProtokol As String
        Dim strNameFileProtokol As String

        If Check() = False Then Exit Sub


        Call FillFullPathToARJ(sFullPathToARJArchive)


        iNFileProtokol = 0
        nReturn = 0

        ' Builds the protocol stamp from the base date's year plus zero-padded month and day,
        ' followed by the current hour and minute, giving a 12-character yyyyMMddHHmm string. A
        ' month of 3, for example, becomes "03".
        sDate4FileProtokol = gBaseDate.Year.ToString & _
                             If(gBaseDate.Month >= 10, gBaseDate.Month.ToString, "0" & gBaseDate.Month.ToString) & _
                             If(gBaseDate.Day >= 10, gBaseDate.Day.ToString, "0" & gBaseDate.Day.ToString) & _
                             Format(Date.Now, "HHmm")

        strNameFileProtokol = gPathProtokol & "\P788_QUERY_ARJ_" & sDate4FileProtokol & ".txt"

        ' Открываем файл протокола
        iResult = MakeProtokol(strNameFileProtokol, iNFileProtokol)
        ' A nonzero result means the protocol could not be opened. Nothing has been disabled yet,
        ' so returning here leaves the form usable.
        If iResult <> 0 Then
            Exit Sub
        End If

        iResult = MakeTitleProtokol(strNameFileProtokol, iNFileProtokol, sFullPathToARJArchive)
        If iResult <> 0 Then
            ' The title write failed after the file was opened, so the file number is released
            ' before leaving.
            FileClose(iNFileProtokol)
            Exit Sub
        End If

        ' Controls stay disabled for the whole run because MakeFileARJ calls DoEvents, which would
        ' otherwise let the user click or edit inputs mid-run.
        Call SetFormDisabled()

        If MakeFileARJ(sFullPathToARJArchive, iNFileProtokol, strNameFileProtokol) Then
            ' Uses the spare-slot convention of aNameFileArc: UBound 1 means exactly one archive.
            ' Any larger value lists each name from index 0 to UBound - 1.
            If UBound(aNameFileArc, 1) = 1 Then
                sMsg = "Архивный файл " & ControlChars.CrLf _
                     & aNameFileArc(0) & ControlChars.CrLf & ControlChars.CrLf _
                     & "успешно сформирован и записан в каталог " & ControlChars.CrLf & sFullPathToARJArchive & "." & ControlChars.CrLf & ControlChars.CrLf _
                     & "Внимание !" & ControlChars.CrLf _
                     & "Перед отправкой в территориальное учреждение Банка России архивный файл необходимо снабдить кодом аутентификации."
            Else
                sMsg = "Архивные файлы: " & ControlChars.CrLf
                For intZ = 0 To UBound(aNameFileArc, 1) - 1
                    sMsg = sMsg & "- " & aNameFileArc(intZ) & ControlChars.CrLf
                Next
                sMsg = sMsg & ControlChars.CrLf _
                     & "успешно сформированы и записаны в каталог " & ControlChars.CrLf & sFullPathToARJArchive & "." & ControlChars.CrLf & ControlChars.CrLf _
                     & "Внимание !" & ControlChars.CrLf _
                     & "Перед отправкой в территориальное учреждение Банка России архивные файлы необходимо снабдить кодом аутентификации."
            End If

            MsgBox(sMsg, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
        Else
            MsgBox("Архивный файл не сформирован.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
        End If

        ' Refreshed after the run so the proposed number and the file list are re-read after the
        ' database writes and file copies.
        tbNUM_F.Text = GetNextFreeNUM_F().ToString

        FillGrid(TbFilePathToEM.Text)

        ' The protocol is closed before btnProtocol_Click opens it in Notepad, so everything
        ' written through Print is on disk when the viewer reads it. sFileProtokol is assigned
        ' here, after a run has produced the file.
        FileClose(iNFileProtokol)

        sFileProtokol = strNameFileProtokol

        btnProtocol.Visible = True
        Call btnProtocol_Click(Me, System.EventArgs.Empty)

        Call SetFormEnabled()

        ' A path is saved to settings only when none was configured. SetPath errors are suppressed
        ' by On Error Resume Next, so a failed save leaves only the in-memory global updated.
        If gPathToZAPROS788P_ARJ.Trim.Length = 0 Then
            gPathToZAPROS788P_ARJ = TbFilePath.Text.Trim
            On Error Resume Next
            Call SetPath(False, "PathToZAPROS788P_ARJ", TbFilePath.Text.Trim)
            On Error GoTo 0
        End If

        If gPathToZAPROS788P_KA_Secret.Trim.Length = 0 Then
            gPathToZAPROS788P_KA_Secret = TbFilePathToEM.Text.Trim
            On Error Resume Next
            Call SetPath(False, "PathToZAPROS788P_KA_Secret", TbFilePathToEM.Text.Trim)
            On Error GoTo 0
        End If

    End Sub

    ''' <summary>
    ''' Builds the archives and returns True only after every volume has been converted and copied.
    ''' Each failure before the journal step shows a message, writes a protocol line, restores the
    ''' status text and cursor, passes both temp folders to DeleteTempFolders, and returns False.
    ''' Problems in the journal step are written to the protocol without failing the function.
    ''' </summary>
    Private Function MakeFileARJ(ByVal sFullPathToARJ As String, ByVal iNFileProtokol As System.Int32, _
                                    ByVal sNameFileProtokol As System.String) As Boolean

        Dim intI As Integer
        Dim intJ As Integer
        Dim intZ As Integer
        Dim sZAPROS As System.String = ""
        Dim sArchiveTemp As System.String = ""
        Dim sTempPath4ZAPROSARH As String
        Dim sTempPath4ARHARJ As String
        Dim sGUID4ZAPR As String = ""
        Dim sGUID4ARH As String = ""
        Dim sPathSource As String
        Dim NUM_F As Integer
        Dim sFullPathToARJ4NewDirectory As String

        ' Reset to a single spare slot, meaning zero names, so results from an earlier run do not
        ' carry into this one. ZAPROS_List below follows the same convention.
        aNameFileArc = New String(0) {}
        Dim ZAPROS_List(0) As String

        MakeFileARJ = False


        ' The ARJ32.EXE path is built from gAppBCCASPath with trailing backslashes and spaces
        ' removed, then exactly one separator is appended.
        sPathSource = gAppBCCASPath.TrimEnd("\"c, " "c) & "\ARJ32.EXE"

        ' проверяем наличие ARJ32.EXE
        If System.IO.File.Exists(sPathSource) = False Then
            Beep()
            MsgBox("Не найден файл " & sPathSource, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Print(iNFileProtokol, "Не найден файл " & sPathSource & ControlChars.CrLf)
            Exit Function
        End If

        ' Normalised the same way because later code appends "\" and a file name to this path.
        sFullPathToARJ = sFullPathToARJ.TrimEnd("\"c, " "c)

        ' проверяем наличие директории для записи АРХИВНЫХ ФАЙЛОВ
        If System.IO.Directory.Exists(sFullPathToARJ) = False Then
            Beep()
            MsgBox("Не найден каталог для архивных файлов " & ControlChars.CrLf & sFullPathToARJ, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Print(iNFileProtokol, "Не найден каталог для архивных файлов " & sFullPathToARJ & ControlChars.CrLf)
            Exit Function
        End If

        ' 1. ФОРМИРОВАНИЕ ВРЕМЕННЫХ КАТАЛОГОВ В ПАПКЕ Temp
        sGUID4ZAPR = System.Guid.NewGuid().ToString
        ' CreateTempFolder signals failure with an empty string rather than an exception. A fresh
        ' GUID gives each run its own folder. This first folder receives copies of the selected
        ' query files; the second one receives the archives.
        sTempPath4ZAPROSARH = BCCAS.SpecialDirectory.CreateTempFolder(sGUID4ZAPR)
        If sTempPath4ZAPROSARH.Length = 0 Then
            Beep()
            MsgBox("Ошибка создания подкаталога" & ControlChars.CrLf _
                 & sGUID4ZAPR & ControlChars.CrLf _
                 & "в каталоге временных файлов." & ControlChars.CrLf _
                 & "Архивный файл не сформирован.", _
                   MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Print(iNFileProtokol, "Ошибка создания подкаталога " & sGUID4ZAPR & " в каталоге временных файлов." _
                  & " Архивный файл не сформирован." & ControlChars.CrLf)
            Exit Function
        End If

        sGUID4ARH = System.Guid.NewGuid().ToString
        sTempPath4ARHARJ = BCCAS.SpecialDirectory.CreateTempFolder(sGUID4ARH)
        If sTempPath4ARHARJ.Length = 0 Then
            Beep()
            MsgBox("Ошибка создания подкаталога" & ControlChars.CrLf _
                 & sGUID4ARH & ControlChars.CrLf _
                 & "в каталоге временных файлов." & ControlChars.CrLf _
                 & "Архивный файл не сформирован.", _
                   MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Print(iNFileProtokol, "Ошибка создания подкаталога " & sGUID4ARH & " в каталоге временных файлов." _
                  & " Архивный файл не сформирован." & ControlChars.CrLf)
            Exit Function
        End If

        ' 2. КОПИРОВАНИЕ ВЫБРАННЫХ ЭЛ. СООБЩЕНИЙ В ПОД-Л СОХРАНЕНИЯ
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' Сохраняем информацию в строке LbToolBar
        Dim sLbToolBarText As String = LbToolBar.Text

        ' выбираем номера ДТ для формирования архивных файлов
        For intI = 0 To DSXml.Tables(0).Rows.Count - 1
            ' Selected rows are collected by name; looking up by ts.MappingName and by index 0
            ' reaches the same FILE_INFO table. Each ReDim Preserve grows the array by one and
            ' stores into the old spare slot, so after three selections UBound is 3 and the names
            ' occupy indexes 0 to 2.
            If DSXml.Tables(ts.MappingName.Trim.ToString).Rows(intI).Item("SELECT_FLAG") = True Then
                ReDim Preserve ZAPROS_List(UBound(ZAPROS_List) + 1)
                ZAPROS_List(UBound(ZAPROS_List) - 1) = DSXml.Tables(0).Rows(intI).Item("FileName").ToString.Trim
            End If
        Next

        ' Check has already parsed this text as a positive number before this point.
        NUM_F = CType(tbNUM_F.Text.Trim, Integer)

        LbToolBar.Text = "Проверка и подготовка для архивирования " & UBound(ZAPROS_List, 1).ToString & " выбранных файлов запросов ..."
        ' DoEvents lets the status label repaint before the file loop starts.
        System.Windows.Forms.Application.DoEvents()

        ' Each selected file must still exist in the source folder, since the grid may have been
        ' filled earlier. A missing file aborts the whole run rather than archiving a partial set.
        ' Copies overwrite any same-named file already in the temp folder.
        For intI = 0 To UBound(ZAPROS_List, 1) - 1
            sZAPROS = ZAPROS_List(intI)

            ' проверяем наличие файла с запросом
            If System.IO.File.Exists(TbFilePathToEM.Text.Trim & "\" & sZAPROS) = False Then
                Beep()
                MsgBox("Не найден файл " & sZAPROS & ControlChars.CrLf & "в каталоге " & TbFilePathToEM.Text.Trim & "." _
                     & ControlChars.CrLf _
                     & "Архивный файл не сформирован.", _
                  MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Сообщение об ошибке")

                LbToolBar.Text = sLbToolBarText
                System.Windows.Forms.Cursor.Current = Cursors.Default
                Print(iNFileProtokol, "Не найден файл " & sZAPROS _
                    & " в каталоге " & TbFilePathToEM.Text.Trim & _
                    ". Архивный файл не сформирован." & ControlChars.CrLf)
                DeleteTempFolders(sTempPath4ZAPROSARH, sTempPath4ARHARJ)
                Exit Function
            End If

            ' копируем в каталог временного хранения
            Try
                System.IO.File.Copy(TbFilePathToEM.Text.Trim & "\" & sZAPROS, sTempPath4ZAPROSARH & "\" & sZAPROS, True)
            Catch ex As Exception
                Beep()
                MsgBox("Ошибка копирования файла " & sZAPROS & ControlChars.CrLf _
                    & "из каталога " & ControlChars.CrLf & TbFilePathToEM.Text.Trim _
                    & ControlChars.CrLf _
                    & "в каталог " & ControlChars.CrLf & sTempPath4ZAPROSARH _
                    & ControlChars.CrLf _
                    & "Архивный файл не сформирован.", MsgBoxStyle.OkOnly _
                    + MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                LbToolBar.Text = sLbToolBarText
                System.Windows.Forms.Cursor.Current = Cursors.Default

                Print(iNFileProtokol, "Ошибка копирования файла " & sZAPROS _
                    & " из каталога " & TbFilePathToEM.Text.Trim & _
                    " в каталог " & sTempPath4ZAPROSARH & _
                    ". Архивный файл не сформирован." & ControlChars.CrLf)

                DeleteTempFolders(sTempPath4ZAPROSARH, sTempPath4ARHARJ)
                Exit Function
            End Try
        Next

        LbToolBar.Text = "Архивирование " & UBound(ZAPROS_List, 1).ToString & " выбранных файлов запросов ..."
        System.Windows.Forms.Application.DoEvents()

        ' The temporary archive is named from the first daily number plus "_tmp.arj". For example,
        ' number 3 gives a name ending _003_tmp.arj inside the archive temp folder. Only the
        ' converted volumes receive final names.
        sArchiveTemp = ""
        Dim sArchiveTempFILE As String = ""

        'Дальше 3 секции
        sArchiveTempFILE = MakeARJFileName(NUM_F) & "_tmp.arj"
        'Полный путь
        sArchiveTemp = sTempPath4ARHARJ.Trim & "\" & sArchiveTempFILE


        ' 3.1. ФОРМИРОВАНИЕ АРХИВОВ СОДЕРЖАЩИХ ЭЛ. СООБЩЕНИЯ
        Dim myFileList As List(Of String) = New List(Of String)
        ' архивируем в 4 попытки
        Dim bArch As Boolean = False
        ' Makes up to four attempts. Success needs AddFolderToArjArchive to return True and
        ' myFileList to end up non-empty. When the call returns True but the list is empty,
        ' DefCountVolumes is asked to fill the list from the archive on disk. After each failed
        ' attempt the user may stop; answering No leaves bArch False and falls through to the
        ' error below.
        Dim i4 As Integer = 0
        While Not bArch = True AndAlso i4 < 4
            i4 += 1
            If VK.AddFolderToArjArchive(sArchiveTemp, sTempPath4ZAPROSARH, 5000, "*.*", 0, myFileList, 1, True) Then
                If myFileList.Count = 0 Then
                    Dim CountVolumes As System.Int64 = 0
                    Dim TestResult As System.String = ""
                    ' определяем количество томов в  архиве
                    VK.DefCountVolumes(sArchiveTemp, CountVolumes, TestResult, myFileList)
                End If
                If myFileList.Count > 0 Then
                    bArch = True
                Else
                    bArch = False
                End If
            Else
                bArch = False
            End If

            If bArch = False Then
                If BCCAS.Message.Question("Произошла ошибка при архивации информации.", "Повторить попытку формирования архива?", Text, True) = Windows.Forms.DialogResult.No Then
                    Exit While
                End If
            End If
        End While
        ' Reached with bArch False either after four failed attempts or after the user declined a
        ' retry.
        If bArch = False Then
            Beep()
            MsgBox("Ошибка добавления файлов в архив " & ControlChars.CrLf & sArchiveTemp & ControlChars.CrLf _
                  & "Архивный файл не сформирован.", _
                MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            LbToolBar.Text = sLbToolBarText
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Print(iNFileProtokol, "Ошибка добавления файлов в архив " & sArchiveTemp & ". Архивный файл не сформирован." & ControlChars.CrLf)
            DeleteTempFolders(sTempPath4ZAPROSARH, sTempPath4ARHARJ)
            Exit Function
        End If

        Dim mybDelOk As Boolean = False
        Dim myiTry As Integer = 0
        Dim arjFINALFullP As System.String = ""
        Dim arjFINALName As System.String = ""
        LbToolBar.Text = "Преобразование предварительных архивных файлов ..."
        System.Windows.Forms.Application.DoEvents()

        ' Each volume i gets the final daily number NUM_F + i. With NUM_F 3 and two volumes, the
        ' names end _003.arj and _004.arj, so one run can use several consecutive daily numbers.
        ' Conversion is retried up to four times with the same user prompt as above.
        For intI = 0 To myFileList.Count - 1
            arjFINALName = MakeARJFileName(NUM_F + intI) & ".arj"
            arjFINALFullP = sTempPath4ARHARJ.Trim & "\" & arjFINALName
            'востанавливаем или создаем (.arj 2 .arj)
            mybDelOk = False
            myiTry = 0
            While mybDelOk = False AndAlso myiTry < 4
                myiTry += 1
                If VK.ArchiveFileConversion(arjFINALFullP, myFileList(intI)) Then ' если ОК
                    mybDelOk = True
                Else
                    mybDelOk = False
                End If

                If mybDelOk = False Then
                    If BCCAS.Message.Question("Произошла ошибка при преобразовании архивного файла" + vbCrLf + myFileList(intI) + vbCrLf + "в файл" + vbCrLf + arjFINALFullP + vbCrLf + vbCrLf, _
                                        "Повторить попытку преобразовании архивного файла?", Text, True) = Windows.Forms.DialogResult.No Then
                        Exit While
                    End If
                End If
            End While
            ' Leaving the loop with mybDelOk False skips the copy. Volumes already copied to the
            ' destination and recorded in aNameFileArc stay where they are.
            If mybDelOk = False Then
                Exit For
            End If

            ' The copy overwrites a same-named file in the destination. A failure aborts the run;
            ' volumes copied earlier remain in place.
            Try
                System.IO.File.Copy(arjFINALFullP, sFullPathToARJ.Trim & "\" & arjFINALName, True)
            Catch ex As Exception
                Beep()
                MsgBox("Ошибка копирования файла " & arjFINALName & ControlChars.CrLf _
                    & "из каталога " & ControlChars.CrLf & sTempPath4ARHARJ _
                    & ControlChars.CrLf _
                    & "в каталог " & ControlChars.CrLf & sFullPathToARJ _
                    & ControlChars.CrLf _
                    & ControlChars.CrLf _
                    & "Архивный файл не сформирован.", MsgBoxStyle.OkOnly _
                    + MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                LbToolBar.Text = sLbToolBarText
                System.Windows.Forms.Cursor.Current = Cursors.Default

                Print(iNFileProtokol, "Ошибка копирования файла " & arjFINALName _
                    & " из каталога " & sTempPath4ARHARJ & _
                    " в каталог " & sFullPathToARJ & _
                    ". Архивный файл не сформирован." & ControlChars.CrLf)

                DeleteTempFolders(sTempPath4ZAPROSARH, sTempPath4ARHARJ)
                Exit Function
            End Try

            ' Only volumes copied successfully are recorded, using the spare-slot append.
            ReDim Preserve aNameFileArc(UBound(aNameFileArc) + 1)
            aNameFileArc(UBound(aNameFileArc) - 1) = arjFINALName
        Next

        ' After Exit For, intI still indexes the failed volume, so the message names the list
        ' entry that could not be converted.
        If mybDelOk = False Then
            Beep()
            MsgBox("Ошибка при преобразовании архивного файла" + vbCrLf + myFileList(intI) + vbCrLf + "в файл" + vbCrLf + arjFINALFullP + vbCrLf + vbCrLf _
                  & "Архивный файл не сформирован.", _
                   MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            LbToolBar.Text = sLbToolBarText
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Print(iNFileProtokol, "Ошибка при преобразовании архивного файла " + vbCrLf + myFileList(intI) + vbCrLf + " в файл " + vbCrLf + arjFINALFullP + vbCrLf + ". Архивный файл не сформирован." & ControlChars.CrLf)
            DeleteTempFolders(sTempPath4ZAPROSARH, sTempPath4ARHARJ)
            Exit Function
        End If


        '3) ЗАПИСЬ ИНФОРМАЦИИ О СОЗДАННЫХ АРХИВНЫХ ФАЙЛАХ В ТАБЛИЦУ P788_QUERY_ARJ
        LbToolBar.Text = "Вывод результатов архивирования файлов в Журнал регистрации архивных файлов ..."
        System.Windows.Forms.Application.DoEvents()

        Dim sNameArjFile As String = ""
        Dim List4OneArj As Generic.List(Of String) = New Generic.List(Of String)
        Dim intFILE_ID As Integer
        Dim strMsgError As String

        ' intI is reused as a running count of listed query files across all archives. It numbers
        ' the protocol rows from 1 and is passed to MakeFootProtokol as the total.
        intI = 0
        For intJ = 0 To UBound(aNameFileArc, 1) - 1
            List4OneArj.Clear()
            ' Each archive is read back from the destination, and its content list drives both the
            ' protocol rows and the detail records. An archive that cannot be read, or that lists
            ' no files, is noted in the protocol and gets no journal header.
            If VK.GetArchiveFileNames(sFullPathToARJ.Trim & "\" & aNameFileArc(intJ), List4OneArj, sNameArjFile) Then
                If List4OneArj.Count > 0 Then
                    intFILE_ID = 0
                    strMsgError = ""
                    ' The header goes first because its FILE_ID links every detail row. If
                    ' AddHeadArchive fails, no details are attempted for this archive.
                    If AddHeadArchive(sFullPathToARJ.Trim, aNameFileArc(intJ), intFILE_ID, strMsgError) Then
                        For intZ = 0 To List4OneArj.Count - 1
                            intI = intI + 1
                            ' Each protocol row has the counter right-aligned in 8 characters,
                            ' three spaces, the file name padded to 52, three spaces, then the
                            ' archive name. This matches the column ruler printed by
                            ' MakeTitleProtokol.
                            Print(iNFileProtokol, intI.ToString.PadLeft(8) & Space(3) & List4OneArj(intZ).PadRight(52) & Space(3) & aNameFileArc(intJ) & ControlChars.CrLf)
                            ' File attributes come from the copy in the query temp folder, while
                            ' AddDetailsArchive reads the file text from the source folder under
                            ' the same name.
                            Dim myFileinfo As FileInfo = New FileInfo(sTempPath4ZAPROSARH & "\" & List4OneArj(intZ))
                            If IsFileQUERY(myFileinfo) Then
                                ' A failed detail insert has already removed this archive's header
                                ' via DeleteNUM_F, so the remaining files of this archive are
                                ' skipped. The outer loop moves on to the next archive.
                                If AddDetailsArchive(aNameFileArc(intJ), myFileinfo, intFILE_ID, strMsgError) = False Then
                                    Print(iNFileProtokol, strMsgError & ControlChars.CrLf)
                                    Exit For
                                End If
                            End If
                        Next
                    Else
                        Print(iNFileProtokol, strMsgError & ControlChars.CrLf)
                    End If
                Else
                    Print(iNFileProtokol, "Архивный файл " & aNameFileArc(intJ) & " не содержит файлов. Протокол содержит неполную информацию." & ControlChars.CrLf)
                End If
            Else
                Print(iNFileProtokol, "Не удалось проверить архивный файл " & aNameFileArc(intJ) & " на наличие файлов. Протокол содержит неполную информацию." & ControlChars.CrLf)
            End If
        Next
        Try
            ' Both temp folders are deleted with their contents. Errors here are ignored; the
            ' archives are already in the destination by this point.
            My.Computer.FileSystem.DeleteDirectory(sTempPath4ZAPROSARH, FileIO.DeleteDirectoryOption.DeleteAllContents)
            My.Computer.FileSystem.DeleteDirectory(sTempPath4ARHARJ, FileIO.DeleteDirectoryOption.DeleteAllContents)
        Catch ex As Exception

        End Try


        ' The footer reports intI files listed and UBound(aNameFileArc) archives created.
        Call MakeFootProtokol(sNameFileProtokol, iNFileProtokol, intI, UBound(aNameFileArc, 1))
        LbToolBar.Text = sLbToolBarText
        System.Windows.Forms.Cursor.Current = Cursors.Default
        MakeFileARJ = True

    End Function

    ''' <summary>
    ''' Returns the file's size through ByRef pSize along with True. A failure, such as a missing
    ''' file making FileInfo.Length throw, shows the full exception text and returns False with
    ''' pSize unchanged.
    ''' </summary>
    Public Function SizeARJ(ByVal FullPath As String, ByRef pSize As Long) As Boolean

        ' определяем размер файла запроса 
        Try
            Dim File As New FileInfo(FullPath)
            pSize = File.Length

            SizeARJ = True
        Catch ex As Exception
            MsgError("Ошибка при определении размера файла с запросом: " & vbCrLf & FullPath & vbCrLf & ex.ToString, Me.Text)
            SizeARJ = False
        End Try
    End Function

    ''' <summary>
    ''' Validates in a fixed order and stops at the first problem by beeping, showing a message and
    ''' focusing the control to fix. The order is: temp path setting, positive daily number, file
    ''' date not after the base date nor before a fixed earliest date, send date, file name,
    ''' existing destination, new-folder name when requested, and existing source folder. It returns
    ''' True only when all pass and at least one row is flagged.
    ''' </summary>
    Private Function Check() As Boolean
        Dim c As Integer = 0
        Dim i As Integer
        Check = False

        If gPathTemp.Trim.Length = 0 Then
            Beep()
            MsgBox("Неверный путь к каталогу для временных файлов." & ControlChars.CrLf _
                 & ControlChars.CrLf _
                 & "Зайдите в пункт главного меню" & ControlChars.CrLf _
                 & "Файл -> Настройка - > Рабочие каталоги" & ControlChars.CrLf _
                 & "и укажите каталог для временных файлов" & ControlChars.CrLf _
                 & "(раздел ""3. Прочие каталоги для хранения и обработки информации"")." & ControlChars.CrLf, _
                 MsgBoxStyle.Information, Me.Text)
            Exit Function
        End If

        If tbNUM_F.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует порядковый номер архивного файла за день.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            tbNUM_F.Focus()
            Exit Function
        ElseIf Convert.ToInt16(tbNUM_F.Text) <= 0 Then
            Beep()
            MsgBox("Укажите порядковый номер архивного файла за день больше 0.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            tbNUM_F.Focus()
            Exit Function

        ElseIf tbDATE_F.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует дата формирования файла.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            tbDATE_F.Focus()
            Exit Function
        ElseIf FormatDateForEqual(tbDATE_F.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Дата формирования файла не должна превышать текущую дату.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            tbDATE_F.Focus()
            Exit Function
        ElseIf FormatDateForEqual(tbDATE_F.Text.Trim) < FormatDateForEqual("01.10.2022") Then
            Beep()
            MsgBox("Дата формирования файла не должна быть ранее даты вступления в силу Положения 788-П.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            tbDATE_F.Focus()
            Exit Function
        ElseIf tbDATE_O.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Дата отправления файла.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            tbDATE_O.Focus()
            Exit Function
        ElseIf FormatDateForEqual(tbDATE_F.Text.Trim) > FormatDateForEqual(tbDATE_O.Text.Trim) Then
            Beep()
            MsgBox("Дата отправления файла не должна быть ранее даты формирования.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            tbDATE_O.Focus()
            Exit Function
        ElseIf tbFileName.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Имя архивного файла.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            tbFileName.Focus()
            Exit Function
        ElseIf TbFilePath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Путь к архивному файлу.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            BtnFolderBrowser.Focus()
            Exit Function
        ElseIf System.IO.Directory.Exists(TbFilePath.Text.Trim) = False Then
            Beep()
            MsgBox("Указан не существующий путь к архивному файлу.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            TbFilePath.Focus()
            Exit Function

        ElseIf chkNewDirectory.Checked AndAlso tbNewDirectory.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указано наименование нового каталога.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            tbNewDirectory.Focus()
            Exit Function
        ElseIf TbFilePathToEM.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Путь к каталогу с запросами.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            BtnFolderBrowserEM.Focus()
            Exit Function
        ElseIf System.IO.Directory.Exists(TbFilePathToEM.Text.Trim) = False Then
            Beep()
            MsgBox("Указан не существующий путь к каталогу с запросами.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            BtnFolderBrowserEM.Focus()
            Exit Function
        End If

        ' Counts flagged rows in the FILE_INFO table, so FillGrid must have added that table
        ' first.
        For i = 0 To DSXml.Tables(0).Rows.Count - 1
            If DSXml.Tables(ts.MappingName.Trim.ToString).Rows(i).Item("SELECT_FLAG") = True Then
                c = c + 1
            End If
        Next

        If c = 0 Then
            Beep()
            MsgBox("В списке не выбран ни один запрос.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, Me.Text)
            GridDoc.Focus()
            Exit Function
        End If

        Check = True
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the candidate list from a folder. It creates a new DataSet with one FILE_INFO
    ''' table, adds one row per qualifying file flagged as selected, and binds GridDoc with a
    ''' freshly built column style set. An empty path leaves the grid unbound with no table and both
    ''' selection buttons disabled. At the end the make button follows whether any rows exist, and
    ''' it is turned off for audit users.
    ''' </summary>
    Public Sub FillGrid(ByVal strDirPath As System.String)

        Dim dt As New DataTable("FILE_INFO")
        Dim col As DataColumn


        ' очищаем
        DSXml.Dispose()
        DSXml = New DataSet
        LbCount.Text = ""
        GridDocCount = 0
        btnSelectAll.Enabled = False
        btnUnSelectAll.Enabled = False

        ' Заполняем DataGrid
        If strDirPath.Trim.Length > 0 Then
            ' Column order matters because SELECT_FLAG is column 0, which GridDoc_Click and the
            ' select-all loops address by index.
            col = New DataColumn()
            col.DataType = System.Type.GetType("System.Boolean")
            col.ColumnName = "SELECT_FLAG"
            col.AutoIncrement = False
            col.Caption = "SELECT_FLAG"
            col.ReadOnly = False
            col.Unique = False
            dt.Columns.Add(col)

            col = New DataColumn()
            col.DataType = System.Type.GetType("System.String")
            col.ColumnName = "FileName"
            col.AutoIncrement = False
            col.Caption = "FileName"
            col.ReadOnly = False
            col.Unique = False
            dt.Columns.Add(col)

            col = New DataColumn()
            col.DataType = System.Type.GetType("System.DateTime")
            col.ColumnName = "FileCreationTime"
            col.AutoIncrement = False
            col.Caption = "FileCreationTime"
            col.ReadOnly = False
            col.Unique = False
            dt.Columns.Add(col)

            col = New DataColumn()
            col.DataType = System.Type.GetType("System.DateTime")
            col.ColumnName = "FileLastWriteTime"
            col.AutoIncrement = False
            col.Caption = "FileLastWriteTime"
            col.ReadOnly = False
            col.Unique = False
            dt.Columns.Add(col)

            col = New DataColumn()
            col.DataType = System.Type.GetType("System.Int64")
            col.ColumnName = "FileLegth"
            col.AutoIncrement = False
            col.Caption = "FileLegth"
            col.ReadOnly = False
            col.Unique = False
            dt.Columns.Add(col)

            col = New DataColumn()
            col.DataType = System.Type.GetType("System.String")
            col.ColumnName = "ARJ_NAME"
            col.AutoIncrement = False
            col.Caption = ""
            col.ReadOnly = False
            col.Unique = False
            dt.Columns.Add(col)

            DSXml.Tables.Add(dt)

            Dim dirInfo As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(strDirPath)
            Dim row As DataRow
            Dim fi As System.IO.FileInfo
            Dim I As Integer = -1
            For Each fi In dirInfo.GetFiles
                ' Only files whose trimmed name is exactly 31 characters long and starts with UKDT
                ' are listed. A name with a different prefix, or one character more or fewer, is
                ' skipped.
                If fi.Name.ToString.Trim.Length = 31 AndAlso _
                   fi.Name.ToString.Trim.Substring(0, 4) = "UKDT" Then
                    I = I + 1
                    row = dt.NewRow
                    row("SELECT_FLAG") = True
                    row("FileName") = fi.Name.ToString.Trim

                    ' The creation column falls back to the last write time when the file's
                    ' creation year is below a fixed threshold.
                    If Year(fi.CreationTime) >= 2011 Then
                        row("FileCreationTime") = fi.CreationTime
                    Else
                        row("FileCreationTime") = fi.LastWriteTime
                    End If

                    row("FileLastWriteTime") = fi.LastWriteTime
                    row("FileLegth") = fi.Length

                    dt.Rows.Add(row)
                End If
            Next

            GridDoc.TableStyles.Clear()
            GridDoc.DataSource = DSXml.Tables(0)

            tsColumnsCount = 0

            ts.GridColumnStyles.Clear()
            ts.AllowSorting = False
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True
            ts.MappingName = "FILE_INFO"
            ts.RowHeadersVisible = True
            ts.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, _
                  System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = Drawing.Color.LightGray
            ts.BackColor = Drawing.Color.WhiteSmoke
            ts.PreferredRowHeight = 19

            GridDocCount = DSXml.Tables(0).Rows.Count
            ' Shows the current row over the total, for example "3 / 7" on the third of seven
            ' rows, and "0 / 0" when the table is empty.
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) _
                                & " / " & GridDocCount.ToString

            Dim intCOL_COUNT As Integer = DSXml.Tables(0).Columns.Count

            Dim ts_Column As DataGridTextBoxColumn
            Dim ts_ColumnCheckBox As DataGridBoolColumn

            ' Each pass creates both a text style and a bool style and adds the one matching the
            ' column name. A column with no matching case gets no style, so the table style does
            ' not display it.
            For I = 0 To intCOL_COUNT - 1
                ts_Column = New DataGridTextBoxColumn
                ts_ColumnCheckBox = New DataGridBoolColumn

                ts_Column.ReadOnly = True
                ts_Column.NullText = ""
                ts_Column.Alignment = HorizontalAlignment.Left

                ' AllowNull False keeps the check column two-state, matching the Boolean values
                ' written by FillGrid and the select buttons.
                ts_ColumnCheckBox.ReadOnly = False
                ts_ColumnCheckBox.NullText = ""
                ts_ColumnCheckBox.Alignment = HorizontalAlignment.Center
                ts_ColumnCheckBox.AllowNull = False

                Select Case DSXml.Tables(0).Columns(I).ColumnName.Trim

                    Case "SELECT_FLAG"
                        ts_ColumnCheckBox.HeaderText = "Включить" & ControlChars.CrLf _
                                                     & "в архивный" & ControlChars.CrLf & "файл"
                        ts_ColumnCheckBox.MappingName = "SELECT_FLAG"
                        ts_ColumnCheckBox.Width = 80
                        ts.GridColumnStyles.Add(ts_ColumnCheckBox)
                        tsColumnsCount += 1

                    Case "FileName"
                        ts_Column.HeaderText = "Имя" & ControlChars.CrLf _
                                             & "файла" & ControlChars.CrLf & "запроса"
                        ts_Column.MappingName = "FileName"
                        ts_Column.Width = 200
                        ts_Column.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(ts_Column)
                        tsColumnsCount += 1

                    Case "FileCreationTime"
                        ts_Column.HeaderText = "Дата и время" & ControlChars.CrLf _
                                             & "создания" & ControlChars.CrLf & "файла запроса"
                        ts_Column.MappingName = "FileCreationTime"
                        ts_Column.Width = 120
                        ts_Column.Alignment = HorizontalAlignment.Center
                        ts_Column.Format = "dd.MM.yyyy HH:mm:ss"
                        ts.GridColumnStyles.Add(ts_Column)
                        tsColumnsCount += 1

                    Case "FileLastWriteTime"
                        ts_Column.HeaderText = "Дата и время" & ControlChars.CrLf _
                                             & "изменения" & ControlChars.CrLf & "файла запроса"
                        ts_Column.MappingName = "FileLastWriteTime"
                        ts_Column.Width = 120
                        ts_Column.Alignment = HorizontalAlignment.Center
                        ts_Column.Format = "dd.MM.yyyy HH:mm:ss"
                        ts.GridColumnStyles.Add(ts_Column)
                        tsColumnsCount += 1

                    Case "FileLegth"
                        ts_Column.HeaderText = "Размер" & ControlChars.CrLf _
                                             & "файла" & ControlChars.CrLf & "запроса"
                        ts_Column.MappingName = "FileLegth"
                        ts_Column.Width = 100
                        ts_Column.Alignment = HorizontalAlignment.Center
                        ' N0 shows the byte count with group separators and no decimals.
                        ts_Column.Format = "N0"
                        ts.GridColumnStyles.Add(ts_Column)
                        tsColumnsCount += 1

                End Select
            Next

            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(ts)
            GridDoc.Refresh()

        Else
            GridDocCount = 0
            GridDoc.DataSource = Nothing
            Exit Sub
        End If


        ' Button state follows the row count, and audit users lose the make button after every
        ' fill.
        If DSXml.Tables(0).Rows.Count > 0 Then
            btnSelectAll.Enabled = True
            btnUnSelectAll.Enabled = True
            btnMakeFile.Enabled = True
        Else
            btnSelectAll.Enabled = False
            btnUnSelectAll.Enabled = False
            btnMakeFile.Enabled = False
        End If

        If Current.User.IsAUDIT = True Then
            btnMakeFile.Enabled = False
        End If


    End Sub

    ''' <summary>
    ''' Returns True when the name begins with UKDT. Names shorter than four characters make
    ''' Substring throw.
    ''' </summary>
    Private Function IsFileQUERY(ByVal myFileInfo As FileInfo) As Boolean

        If myFileInfo.Name.Substring(0, 4) = "UKDT" Then
            IsFileQUERY = True
        Else
            IsFileQUERY = False
        End If

    End Function

    Private Sub GridDoc_CurrentCellChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) _
                           & " / " & GridDocCount.ToString
    End Sub

    ''' <summary>
    ''' Toggles the check cell when a click lands on a data row in column 0. The mouse position is
    ''' converted to grid coordinates and hit-tested, so header clicks, which report row -1, are
    ''' ignored.
    ''' </summary>
    Private Sub GridDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.Click
        Dim pt As System.Drawing.Point = GridDoc.PointToClient(Control.MousePosition)
        Dim hti As System.Windows.Forms.DataGrid.HitTestInfo = GridDoc.HitTest(pt)

        If (hti.Row >= 0) And (hti.Column = 0) Then
            GridDoc.Item(hti.Row, 0) = Not CType(GridDoc.Item(hti.Row, 0), Boolean)
        End If
    End Sub

    ''' <summary>
    ''' Writes the journal header for one archive through P788_QUERY_ARJ_INSERT and returns the new
    ''' FILE_ID through ByRef. The daily number is cut from characters 25–27 of the name: in
    ''' ARHUKDT_aaaa_bbbb_yyMMdd_007.arj, indexes 0–24 hold the prefix, the two four-character
    ''' parts, the date and the separators, so 007 becomes 7. RC 0 reads FILE_ID. Codes 10, 20 and
    ''' any other value fill strMsgError, show it and return False, and so does an exception.
    ''' </summary>
    Private Function AddHeadArchive(ByVal sFullPathToARJ As String, ByVal sNameFileArc As String, _
                                        ByRef intFILE_ID As Integer, ByRef strMsgError As String) As Boolean
        Dim DsT As DataSet
        Dim Sqltext As System.String
        Dim cmdText As System.String
        Dim RC As Integer

        DsT = New DataSet

        AddHeadArchive = False
        intFILE_ID = 0
        strMsgError = ""

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Try

            Sqltext = "EXECUTE P788_QUERY_ARJ_INSERT @BANK_ID	    = " _
                        & Current.Bank.ID & ", @NUM_F        = " & CType(sNameFileArc.Substring(25, 3), Integer) _
                        & ", @DATE_F       = " & FormatDateForSQL(tbDATE_F.Text.Trim).ToString _
                        & ",  @DATE_O       = " & FormatDateForSQL(tbDATE_O.Text.Trim).ToString _
                        & ",  @ARJ_FILENAME = @pARJ_FILENAME" _
                        & ",  @ARJ_PATH     = @pARJ_PATH" _
                        & ",  @UID	        = " & Current.User.UID _
                        & ",  @FILE_ID	    = 0" _
                        & " ,  @RC           = 0"
            cmdText = Sqltext

            Dim da As New System.Data.SqlClient.SqlDataAdapter(cmdText, gConString)
            ' The archive name and path go in as parameters; the bank id, number, dates and user
            ' id are built into the command text.
            da.SelectCommand.Parameters.AddWithValue("@pARJ_FILENAME", sNameFileArc)
            da.SelectCommand.Parameters.AddWithValue("@pARJ_PATH", sFullPathToARJ)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            DsT.Clear()
            da.Fill(DsT)

            RC = CType(DsT.Tables(0).Rows(0).Item("RC"), Integer)

            Select Case RC

                Case 10 ' Ошибка при добавлении в таблицу P788_QUERY_ARJ информации об архивном файле.
                    strMsgError = "Ошибка при добавлении в таблицу P788_QUERY_ARJ информации об архивном файле " & sNameFileArc & "." & ControlChars.CrLf _
                                  & "Внимание !" & ControlChars.CrLf _
                                  & "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов."
                    MsgError(strMsgError, Me.Text)
                    Exit Function

                Case 20 ' Ошибка при удалении записей из таблицы P788_QUERY_ARJ и таблицы P788_QUERY_ARJ_DETAILS при обработке архивного файла.
                    strMsgError = "Ошибка при удалении записей из таблицы P788_QUERY_ARJ и таблицы P788_QUERY_ARJ_DETAILS при обработке архивного файла " & sNameFileArc & "." & ControlChars.CrLf _
                                  & "Внимание !" & ControlChars.CrLf _
                                  & "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов."
                    MsgError(strMsgError, Me.Text)
                    Exit Function

                Case 0
                    intFILE_ID = Convert.ToInt32(DsT.Tables(0).Rows(0).Item("FILE_ID"))

                Case Else
                    strMsgError = "Необработанный код возврата : " & RC.ToString & ControlChars.CrLf _
                                  & "Ошибка при добавлении в таблицу P788_QUERY_ARJ информации об архивном файле " & sNameFileArc & "." & ControlChars.CrLf _
                                  & "Внимание !" & ControlChars.CrLf _
                                  & "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов."
                    MsgError(strMsgError, Me.Text)
                    Exit Function

            End Select

        Catch ex As System.Exception
            strMsgError = "Ошибка при добавлении в таблицу P788_QUERY_ARJ информации об архивном файле " & sNameFileArc & "." & ControlChars.CrLf _
                          & "Внимание !" & ControlChars.CrLf _
                          & "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов." & ControlChars.CrLf _
                          & ex.Message
            MsgError(strMsgError, Me.Text)
            Exit Function
        Finally
            gConString.Close()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try

        ' The status text is cleared only on success; the Finally block has already reset the
        ' cursor.
        LbToolBar.Text = ""
        System.Windows.Forms.Cursor.Current = Cursors.Default
        AddHeadArchive = True
    End Function

    ''' <summary>
    ''' Replaces a volume-style extension with .arj. When the trimmed name has ".a" (in any case) at
    ''' index 55, everything from there on is replaced; for example, 55 characters plus ".a01"
    ''' becomes the same 55 characters plus ".arj". Names shorter than 57 characters make Substring
    ''' throw, and any other name is returned as passed in.
    ''' </summary>
    Public Function EditExt(ByVal FileName As String) As String

        If FileName.Trim.Substring(55, 2).ToUpper = (".a").ToUpper Then
            EditExt = FileName.Trim.Substring(0, 55) & ".arj"
        Else
            EditExt = FileName
        End If

    End Function

    ''' <summary>
    ''' Writes one detail row under FILE_ID for a query file: its times, size, name and full text go
    ''' to P788_QUERY_ARJ_DETAILS_INSERT. Any failure removes the archive's header record through
    ''' DeleteNUM_F, shows the message and returns False. Failures include an unreadable file, a
    ''' nonzero RC (10, 20, 40, 50 or any other code) and an exception. So one bad file drops the
    ''' archive's journal header.
    ''' </summary>
    Private Function AddDetailsArchive(ByVal sNameFileArc As String, _
                                       ByVal myFileInfo As FileInfo, _
                                       ByVal intFILE_ID As Integer, ByRef strMsgError As String) As Boolean
        Dim DsT As DataSet
        Dim Sqltext As System.String
        Dim cmdText As System.String
        Dim RC As Integer
        Dim strES As String

        DsT = New DataSet

        AddDetailsArchive = False
        strMsgError = ""

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Try
            ' The text is read from the source folder under the file's name using code page 1251
            ' and sent as @pES.
            strES = File.ReadAllText(TbFilePathToEM.Text.Trim & "\" & myFileInfo.Name, System.Text.Encoding.GetEncoding(1251))
        Catch ex As System.Exception
            strMsgError = "Ошибка при считывании информации файла запроса информации о ДТ " & vbCrLf _
                            & TbFilePathToEM.Text.Trim & "\" & myFileInfo.Name & vbCrLf & vbCrLf _
                            & "Внимание !" & vbCrLf _
                            & "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов."
            DeleteNUM_F(intFILE_ID)
            MsgError(strMsgError, Me.Text)
            Exit Function
        End Try

        Try

            ' D_ES uses the last write time when the creation year is at or below a fixed year,
            ' and the creation time otherwise. Both times are formatted as dd.MM.yyyy HH:mm:ss
            ' before FormatDateForSQL3.
            Sqltext = "EXECUTE P788_QUERY_ARJ_DETAILS_INSERT @BANK_ID	       = " _
                       & gBANK_ID.ToString & ", @FILE_ID         = " & intFILE_ID.ToString _
                       & ", @D_ES            = " & FormatDateForSQL3(Format(If(myFileInfo.CreationTime.Year <= 2011, _
                                                                                 myFileInfo.LastWriteTime, myFileInfo.CreationTime), "dd.MM.yyyy HH:mm:ss")) _
                       & ",  @D_ES_LAST_WRITE = " & FormatDateForSQL3(Format(myFileInfo.LastWriteTime, "dd.MM.yyyy HH:mm:ss")) _
                       & ",  @SIZE_ES         = " & myFileInfo.Length.ToString _
                       & ",  @ND              = @pND" _
                       & ",  @ES		       = @pES" _
                       & ",  @STATUS_CHECK	   = NULL" _
                       & ",  @UID	           = " & Current.User.UID _
                       & ",  @RC              = 0"
            cmdText = Sqltext

            Dim da As New System.Data.SqlClient.SqlDataAdapter(cmdText, gConString)
            da.SelectCommand.Parameters.AddWithValue("@pND", myFileInfo.Name)
            da.SelectCommand.Parameters.AddWithValue("@pES", strES)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DsT)

            RC = CType(DsT.Tables(0).Rows(0).Item("RC"), Integer)

            ' RC 0 falls through to success; every other code ends in the same delete-and-report
            ' cleanup.
            Select Case RC

                Case 0 ' обработка прошла нормально

                Case 10 ' Ошибка при добавлении в таблицу P788_QUERY_ARJ_DETAILS записи о файле запроса информации о ДТ 
                    strMsgError = "Ошибка при добавлении в таблицу P788_QUERY_ARJ_DETAILS записи о файле запроса информации о ДТ" & vbCrLf _
                                    & myFileInfo.Name & vbCrLf & "входящим в архивный файл " & vbCrLf & sNameFileArc & "." & vbCrLf & vbCrLf _
                                    & "Внимание !" & vbCrLf _
                                    & "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов."
                    DeleteNUM_F(intFILE_ID)
                    LbToolBar.Text = ""
                    System.Windows.Forms.Cursor.Current = Cursors.Default
                    MsgError(strMsgError, Me.Text)
                    Exit Function

                Case 20 ' Ошибка при конвертации содержимого файла запроса
                    strMsgError = "Ошибка при конвертации содержимого файла запроса из типа nvarchar(max) в тип varbinary(max)" & vbCrLf _
                                    & myFileInfo.Name & vbCrLf & "входящим в архивный файл " & vbCrLf & sNameFileArc & "." & vbCrLf & vbCrLf _
                                    & "Внимание !" & vbCrLf _
                                    & "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов."
                    DeleteNUM_F(intFILE_ID)
                    LbToolBar.Text = ""
                    System.Windows.Forms.Cursor.Current = Cursors.Default
                    MsgError(strMsgError, Me.Text)
                    Exit Function

                Case 40 ' Ошибка при обновлении в таблице OPLATA_DT информации о файле запроса информации о ДТ, входящим в архивный файл 
                    strMsgError = "Ошибка при обновлении в таблице OPLATA_DT информации о файле запроса информации о ДТ" & vbCrLf _
                                    & myFileInfo.Name & vbCrLf & "входящим в архивный файл " & vbCrLf & sNameFileArc & "." & vbCrLf & vbCrLf _
                                    & "Внимание !" & vbCrLf _
                                    & "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов."
                    DeleteNUM_F(intFILE_ID)
                    LbToolBar.Text = ""
                    System.Windows.Forms.Cursor.Current = Cursors.Default
                    MsgError(strMsgError, Me.Text)
                    Exit Function

                Case 50 ' Дублирование информации
                    strMsgError = "Дублирование информации." & vbCrLf _
                                  & "В Журнале регистрации архивных файлов уже есть запись о данном файле запросе информации ДТ" & vbCrLf _
                                  & myFileInfo.Name & vbCrLf & "входящим в архивный файл " & vbCrLf & sNameFileArc _
                                  & "." & vbCrLf & vbCrLf _
                                  & "Внимание !" & vbCrLf _
                                  & "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов."
                    DeleteNUM_F(intFILE_ID)
                    LbToolBar.Text = ""
                    System.Windows.Forms.Cursor.Current = Cursors.Default
                    MsgError(strMsgError, Me.Text)
                    Exit Function

                Case Else
                    strMsgError = "Необработанный код возврата : " & RC.ToString & ControlChars.CrLf _
                                  & "Ошибка при добавлении в таблицу P788_QUERY_ARJ_DETAILS записи о файле запроса информации о ДТ" & vbCrLf _
                                  & myFileInfo.Name & vbCrLf & "входящим в архивный файл " & vbCrLf & sNameFileArc & "." & vbCrLf & vbCrLf _
                                  & "Внимание !" & ControlChars.CrLf _
                                  & "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов."
                    DeleteNUM_F(intFILE_ID)
                    LbToolBar.Text = ""
                    System.Windows.Forms.Cursor.Current = Cursors.Default
                    MsgError(strMsgError, Me.Text)
                    Exit Function

            End Select

        Catch ex As System.Exception
            strMsgError = "Ошибка при добавлении в таблицу P788_QUERY_ARJ_DETAILS записи о файле запроса информации о ДТ" & vbCrLf _
                           & myFileInfo.Name & vbCrLf & "входящим в архивный файл " & vbCrLf & sNameFileArc & "." & vbCrLf & vbCrLf _
                           & "Внимание !" & ControlChars.CrLf _
                           & "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов." _
                           & ex.Message
            DeleteNUM_F(intFILE_ID)
            LbToolBar.Text = ""
            System.Windows.Forms.Cursor.Current = Cursors.Default
            MsgError(strMsgError, Me.Text)
            Exit Function
        Finally
            gConString.Close()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try

        LbToolBar.Text = ""
        System.Windows.Forms.Cursor.Current = Cursors.Default
        AddDetailsArchive = True
    End Function

    ''' <summary>
    ''' Shows the expected archive name in tbFileName, using placeholders until the inputs are
    ''' usable. The number is left-padded to three digits, so 5 becomes 005. A 10-character
    ''' dd.MM.yyyy date is rearranged to yyMMdd by taking characters 8–9, 3–4 and 0–1.
    ''' gBankRegNumber supplies characters 0–3 and 5–8, skipping index 4, so it needs at least nine
    ''' characters.
    ''' </summary>
    Private Sub SetARJFileName()

        Dim sNUM_DAY As String = "ххх"
        Dim sDateYY_MM_DD As String = "YYMMDD"

        If tbNUM_F.Text.Trim.Length > 0 Then
            sNUM_DAY = tbNUM_F.Text.Trim.PadLeft(3, "0"c)
        End If

        If tbDATE_F.Text.Trim.Length = 10 Then
            sDateYY_MM_DD = tbDATE_F.Text.Substring(8, 2) & tbDATE_F.Text.Substring(3, 2) & tbDATE_F.Text.Substring(0, 2)
        End If

        tbFileName.Text = "ARHUKDT_" & gBankRegNumber.Substring(0, 4) & "_" & gBankRegNumber.Substring(5, 4) _
                             & "_" & sDateYY_MM_DD & "_" & sNUM_DAY & ".arj"
    End Sub

    ''' <summary>
    ''' Builds the name without extension for a given daily number, in the same layout as
    ''' SetARJFileName but without placeholders, so tbDATE_F must hold a full 10-character date.
    ''' MakeFileARJ appends .arj or _tmp.arj.
    ''' </summary>
    Private Function MakeARJFileName(ByVal intPartCur As Integer) As String

        Dim strRet As String = "ARHUKDT_" & gBankRegNumber.Substring(0, 4) & "_" & gBankRegNumber.Substring(5, 4) _
                             & "_" & tbDATE_F.Text.Substring(8, 2) & tbDATE_F.Text.Substring(3, 2) & tbDATE_F.Text.Substring(0, 2) _
                             & "_" & intPartCur.ToString.Trim.PadLeft(3, "0"c)
        Return strRet

    End Function

    ''' <summary>
    ''' Locks the input groups and action buttons for the duration of a run; SetFormEnabled turns
    ''' the same six controls back on.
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
    ''' After the journal dialog closes, the next free number and the file list are re-read.
    ''' </summary>
    Private Sub btnJournal_Click(sender As Object, e As EventArgs) Handles btnJournal.Click
        Dim frmJNL As New Frm788P_ZAPROS_JOURNAL

        frmJNL.ShowDialog()

        tbNUM_F.Text = GetNextFreeNUM_F().ToString
        FillGrid(TbFilePathToEM.Text)
    End Sub

    ''' <summary>
    ''' Starts the dialog at the configured source folder, taken from the saved setting rather than
    ''' the text box, when Dir finds it; errors from Dir are ignored. A confirmed, non-empty choice
    ''' replaces the source path and refills the grid.
    ''' </summary>
    Private Sub BtnFolderBrowserEM_Click(sender As Object, e As EventArgs) Handles BtnFolderBrowserEM.Click

        Dim StrDirectory As String

        StrDirectory = gPathToZAPROS788P_KA_Secret.Trim

        If StrDirectory.Length > 0 Then

            If StrDirectory.Substring(StrDirectory.Length - 1, 1) = "\" Then
                StrDirectory = StrDirectory.Substring(0, StrDirectory.Length - 1)
            End If

            Try

                If Dir(StrDirectory, FileAttribute.Directory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = StrDirectory
                End If

            Catch ex As Exception

            End Try
        End If

        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            If FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
                TbFilePathToEM.Text = FolderBrowserDialog1.SelectedPath
                FillGrid(TbFilePathToEM.Text)
            End If
        End If

        FolderBrowserDialog1.Dispose()

    End Sub


    ''' <summary>
    ''' Packs one query file into its own archive in the source folder, deletes the original, and
    ''' returns the archive name through ByRef. The archive is named after the file without its
    ''' extension plus .arj. If that archive exists, every file matching name.a* is deleted first.
    ''' It returns False with a message when ARJ32.EXE is missing or a deletion fails, and returns
    ''' False without a message when AddFileToArjArchive fails.
    ''' </summary>
    Public Function DivFile(ByVal sFullPathZAPROS As String, ByVal sNameFileZAPROS As String, ByRef sNameARJ As String) As Boolean
        Dim spath As String

        ' Mid takes the last character of the trimmed path to decide whether a separator is
        ' needed; the untrimmed path is what gets concatenated.
        If Mid(Trim(gAppBCCASPath), Len(Trim(gAppBCCASPath)), 1) = "\" Then
            spath = gAppBCCASPath & "ARJ32.EXE"
        Else
            spath = gAppBCCASPath & "\ARJ32.EXE"
        End If

        ' проверяем наличие ARJ32.EXE
        If System.IO.File.Exists(spath) = False Then
            MsgError("Не найден файл " & spath, Me.Text)
            Return False
        End If

        Dim sArcFullPath As Object = TbFilePathToEM.Text.Trim & "\" & System.IO.Path.GetFileNameWithoutExtension(sNameFileZAPROS) & ".arj"
        Dim sArcFullPath2 As Object = TbFilePathToEM.Text.Trim & "\" & System.IO.Path.GetFileNameWithoutExtension(sNameFileZAPROS) & ".a*"

        If System.IO.File.Exists(sArcFullPath) Then
            ' удаляем
            Try
                Kill(sArcFullPath2)
            Catch ex As Exception
                MsgError("Ошибка при удалении уже существующего архивного файла " & vbCrLf & System.IO.Path.GetFileNameWithoutExtension(sNameFileZAPROS) & ".arj" & vbCrLf _
                     & "из каталога " & vbCrLf & TbFilePathToEM.Text.Trim & vbCrLf & ex.Message, Me.Text)
                Return False

            End Try
        End If

        If Not VK.AddFileToArjArchive(sArcFullPath,
                               TbFilePathToEM.Text.Trim & "\" & sNameFileZAPROS,
                               5000) Then
            Return False
        End If
        ' удаляем упакованный файл

        Try
            Kill(TbFilePathToEM.Text.Trim & "\" & sNameFileZAPROS)
        Catch ex As Exception
            MsgError("Ошибка при удалении файла " & TbFilePathToEM.Text.Trim & "\" & sNameFileZAPROS, Me.Text)
            Return False
        End Try


        sNameARJ = System.IO.Path.GetFileName(sArcFullPath)
        Return True
    End Function


    ''' <summary>
    ''' Same dialog pattern for the destination, starting from the current text box. The grid is not
    ''' touched because it lists source files only.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(sender As Object, e As EventArgs) Handles BtnFolderBrowser.Click
        Dim StrDirectory As String

        StrDirectory = TbFilePath.Text.Trim

        If StrDirectory.Length > 0 Then

            If StrDirectory.Substring(StrDirectory.Length - 1, 1) = "\" Then
                StrDirectory = StrDirectory.Substring(0, StrDirectory.Length - 1)
            End If

            Try

                If Dir(StrDirectory, FileAttribute.Directory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = StrDirectory
                End If

            Catch ex As Exception

            End Try
        End If

        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            If FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
                TbFilePath.Text = FolderBrowserDialog1.SelectedPath
            End If
        End If

        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Filters the input first and then recomputes the displayed archive name, so the name follows
    ''' each keystroke.
    ''' </summary>
    Private Sub tbNUM_f_TextChanged(sender As Object, e As EventArgs) Handles tbNUM_F.TextChanged
        Call FiltrInputNumber(tbNUM_F)
        Call SetARJFileName()
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control in tab order and is marked handled so the text box
    ''' does not process it.
    ''' </summary>
    Private Sub TxtNUM_Z_KeyDown(sender As Object, e As KeyEventArgs) Handles tbNUM_F.KeyDown
        ' если нажат Enter
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub TxtDATE_Z_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDATE_F.KeyDown
        ' если нажат Enter
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' The name is rebuilt only when the date box loses focus, after FormatInputDate has normalised
    ''' the text. TextChanged only filters, so a partly typed date does not reach SetARJFileName
    ''' from here.
    ''' </summary>
    Private Sub TxtDATE_Z_LostFocus(sender As Object, e As EventArgs) Handles tbDATE_F.LostFocus
        Call FormatInputDate(tbDATE_F, True)
        Call SetARJFileName()
    End Sub

    Private Sub TxtDATE_Z_TextChanged(sender As Object, e As EventArgs) Handles tbDATE_F.TextChanged
        Call FiltrInputDate(tbDATE_F)
    End Sub

    ''' <summary>
    ''' Flags every row whose file is at most 5242880 bytes (5 × 1024 × 1024, i.e. 5 MiB). Larger
    ''' files, and files whose size cannot be read, keep their current flag rather than being
    ''' cleared. The current row index is saved and restored around the loop.
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        Dim i As Integer
        Dim lastrow As Integer = GridDoc.CurrentRowIndex
        Dim fSize As Long

        For i = 0 To GridDocCount - 1
            fSize = 0
            If SizeARJ(TbFilePathToEM.Text.Trim & "\" & DSXml.Tables(0).Rows(i).Item("FileName").ToString.Trim, fSize) Then
                If fSize <= 5242880 Then
                    GridDoc.Item(i, 0) = True
                End If
            End If
        Next
        GridDoc.CurrentRowIndex = lastrow
    End Sub

    ''' <summary>
    ''' Clears every flag without a size test and restores the current row afterwards.
    ''' </summary>
    Private Sub btnUnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnSelectAll.Click
        Dim i As Integer
        Dim lastrow As Integer = GridDoc.CurrentRowIndex

        For i = 0 To GridDocCount - 1
            GridDoc.Item(i, 0) = False
        Next

        GridDoc.CurrentRowIndex = lastrow
    End Sub

    Private Sub chkNewDirectory_KeyDown(sender As Object, e As KeyEventArgs) Handles chkNewDirectory.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbNewDirectory_KeyDown(sender As Object, e As KeyEventArgs) Handles tbNewDirectory.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Checking the box pre-fills an empty name with the current date as dd.MM.yyyy. Unchecking
    ''' clears the name, so FillFullPathToARJ sees no subfolder when the option is off.
    ''' </summary>
    Private Sub chkNewDirectory_CheckedChanged(sender As Object, e As EventArgs) Handles chkNewDirectory.CheckedChanged
        tbNewDirectory.Enabled = chkNewDirectory.Checked
        If chkNewDirectory.Checked And tbNewDirectory.Text.Trim.Length = 0 Then
            tbNewDirectory.Text = Format(Date.Now, "dd.MM.yyyy")
        End If
        If chkNewDirectory.Checked = False Then
            tbNewDirectory.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The text becomes a folder name under the archive path, so each change runs FiltrFileName.
    ''' </summary>
    Private Sub tbNewDirectory_TextChanged(sender As Object, e As EventArgs) Handles tbNewDirectory.TextChanged

        Call FiltrFileName(tbNewDirectory)

    End Sub

    Private Sub tbDATE_O_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDATE_O.KeyDown
        ' если нажат Enter
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbDATE_O_TextChanged(sender As Object, e As EventArgs) Handles tbDATE_O.TextChanged
        Call FiltrInputDate(tbDATE_O)
    End Sub

    ''' <summary>
    ''' Normalised when the box loses focus. The send date is checked against the file date in Check
    ''' but does not feed the archive name.
    ''' </summary>
    Private Sub tbDATE_O_LostFocus(sender As Object, e As EventArgs) Handles tbDATE_O.LostFocus
        Call FormatInputDate(tbDATE_O, True)
    End Sub

    ''' <summary>
    ''' Keeps the old date when the picker returns an empty string. Refocusing the box means its
    ''' LostFocus handler later formats the date and rebuilds the archive name.
    ''' </summary>
    Private Sub btnMonth_DATE_F_Click(sender As Object, e As EventArgs) Handles btnMonth_DATE_F.Click
        Dim m_DATE As String = tbDATE_F.Text.Trim
        Dim frm As New FrmMonth(m_DATE, False)
        frm.ShowDialog()

        tbDATE_F.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, tbDATE_F.Text)
        tbDATE_F.Focus()
    End Sub

    ''' <summary>
    ''' Same picker flow for the send date, without refocusing, since this date does not feed the
    ''' archive name.
    ''' </summary>
    Private Sub btnMonth_DATE_O_Click(sender As Object, e As EventArgs) Handles btnMonth_DATE_O.Click
        Dim m_DATE As String = tbDATE_O.Text.Trim
        Dim frm As New FrmMonth(m_DATE, False)
        frm.ShowDialog()

        tbDATE_O.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, tbDATE_O.Text)
    End Sub

    ''' <summary>
    ''' Re-reads the source folder, which also resets every row's flag to selected.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        FillGrid(TbFilePathToEM.Text)
    End Sub

    ''' <summary>
    ''' Writes the protocol header and column ruler to the open file number. It returns 0, or -16
    ''' after showing an error when a write throws; btnMakeFile_Click treats -16 as a reason to
    ''' close the file and stop.
    ''' </summary>
    Private Function MakeTitleProtokol(ByVal strNameFileProtokol As System.String, ByVal intNFileProtokol As System.Int32, _
                                        ByVal PathToFiles As System.String) As Integer
        Try
            Print(intNFileProtokol, "====================================================================================================" & ControlChars.CrLf)
            Print(intNFileProtokol, "Протокол формирования архивных файлов с запросами информации о декларациях на товары" & ControlChars.CrLf)
            Print(intNFileProtokol, "====================================================================================================" & ControlChars.CrLf)
            Print(intNFileProtokol, " " & ControlChars.CrLf)
            Print(intNFileProtokol, "Файл протокола              : " & strNameFileProtokol & ControlChars.CrLf)
            Print(intNFileProtokol, "Дата и время                : " & Format(Date.Now, "dd.MM.yyyy HH:mm:ss") & ControlChars.CrLf)
            Print(intNFileProtokol, "Каталог с запросами         : " & TbFilePathToEM.Text.Trim & ControlChars.CrLf)
            Print(intNFileProtokol, "Каталог с архивными файлами : " & PathToFiles & ControlChars.CrLf)
            Print(intNFileProtokol, " " & ControlChars.CrLf)
            Print(intNFileProtokol, "====================================================================================================" & ControlChars.CrLf)
            ' These column widths line up with the row format printed in MakeFileARJ.
            Print(intNFileProtokol, "I Номер  I                   Имя файла запроса                  I        Имя архивного файла       I" & ControlChars.CrLf)
            Print(intNFileProtokol, "====================================================================================================" & ControlChars.CrLf)

        Catch caught As System.Exception
            BCCAS.Message.[Error]("Ошибка записи в файл протокола " + strNameFileProtokol + " .", caught.Message)
            Return -16
        End Try
        Return 0

    End Function

    ''' <summary>
    ''' Appends the two totals, using the same 0 / -16 result convention as the title.
    ''' </summary>
    Public Function MakeFootProtokol(ByVal strNameFileProtokol As System.String, ByVal intNFileProtokol As Integer, _
                                            ByVal lngCountAll As Long, ByVal lngCountARJ As Long) As Integer
        Try
            Print(intNFileProtokol, "====================================================================================================" & ControlChars.CrLf)
            Print(intNFileProtokol, " " & ControlChars.CrLf)
            Print(intNFileProtokol, "Всего обработано файлов с запросами : " & CType(lngCountAll, String) & ControlChars.CrLf)
            Print(intNFileProtokol, "Всего создано архивных файлов       : " & CType(lngCountARJ, String) & ControlChars.CrLf)
            Print(intNFileProtokol, " " & ControlChars.CrLf)

        Catch caught As System.Exception
            BCCAS.Message.[Error]("Ошибка записи в файл протокола " + strNameFileProtokol + " .", caught, "")
            Return -16
        End Try
        Return 0

    End Function

    ''' <summary>
    ''' Opens the last protocol in Notepad without taking focus, wrapping the path in quotes so
    ''' spaces survive Shell's command line. Before any run sFileProtokol is empty and only an
    ''' information message appears.
    ''' </summary>
    Private Sub btnProtocol_Click(sender As Object, e As EventArgs) Handles btnProtocol.Click
        If sFileProtokol.Length = 0 Then
            BCCAS.Message.Information("Файл протокола будет сформирован после формирования архивных файлов.", "", Me.Text)
            Exit Sub
        End If

        Try
            If System.IO.File.Exists(sFileProtokol) Then
                Call Shell("notepad.exe """ & sFileProtokol & """", AppWinStyle.NormalNoFocus)
            Else
                BCCAS.Message.Information("Файл с протоколом " & sFileProtokol & " не найден.", Me.Text)
            End If
        Catch ex As Exception
            BCCAS.Message.Information("Ошибка при открытии файла " & sFileProtokol _
             & ControlChars.CrLf & ex.ToString, Me.Text)
        End Try
    End Sub


End Class
