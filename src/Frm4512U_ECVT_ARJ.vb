Imports System.IO
Imports System.Data.SqlClient
Imports BCCAS
Imports BCCAS.Message

Partial Public Class Frm4512U_ECVT_ARJ
    Inherits System.Windows.Forms.Form

    'Строка с именем файла протокола
    Private sFileProtokol As String = ""

    ''' <summary>
    ''' Holds a single table named "FILE_INFO", built by FillGrid_PS. The whole DataSet is disposed
    ''' and replaced on every refresh, so a row index taken from the grid is valid only until the
    ''' next FillGrid_PS call. Its SELECT_FLAG column is the selection that Check and MakeFileARJ
    ''' read.
    ''' </summary>
    Private DSXml As New DataSet()

    ''' <summary>
    ''' One table style instance reused across refreshes. FillGrid_PS clears its column styles and
    ''' sets its MappingName to "FILE_INFO". Check and MakeFileARJ look the table up by
    ''' ts.MappingName, so they depend on FillGrid_PS having run with a non-empty path.
    ''' </summary>
    Private ts As DataGridTableStyle = New DataGridTableStyle()
    ''' <summary>
    ''' Number of column styles that the last FillGrid_PS call added to ts; FillGrid_PS resets it to
    ''' 0 before rebuilding the styles.
    ''' </summary>
    Private tsColumnsCount As Int32 = 0

    ''' <summary>
    ''' Row count of the grid table after the last FillGrid_PS call. It bounds the loops in
    ''' btnSelectAll_Click and btnUnSelectAll_Click and is the total shown in the "current / total"
    ''' counter in LbCount.
    ''' </summary>
    Private GridDocCount As Int32 = 0

    Dim intCountSelectPS As Int32

    Dim DS_Residents As New DataSet()

    Dim DS_PS As New DataSet()
    ''' <summary>
    ''' Filled on load together with cmbFIO. cmbFIO_SelectedIndexChanged reads TEL and DOL from its
    ''' first table by the combo's SelectedIndex, so the combo items and the table rows must stay in
    ''' the same order.
    ''' </summary>
    Dim DS_FIO As New DataSet()

    'Список имён сформированных архивных файлов
    Private aNameFileArc(0) As String

    ''' <summary>
    ''' Only the designer controls are created here; fields, paths and the file list are loaded in
    ''' the Load handler.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Restores the responsible person's name, position and phone; btnMakeFile_Click stores these
    ''' under the same key suffixes prefixed with the bank ID. It then sets the formation date to
    ''' gBaseDate and the sending date to DATE_ADD_WORK_DAYS(1, formation date), and fetches the
    ''' next free number. tbNUM_F and tbDATE_F must be filled before SetARJFileName runs, because it
    ''' builds the displayed archive name from both.
    ''' </summary>
    Private Sub Frm4512U_ECVT_ARJ_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Заполняем ComboBox с ФИО ответственных сотрудников
        VK.ReadUpolnomB(Me.cmbFIO, DS_FIO, "FIO", "PR_4512")

        'Устанавливаем сохраненные значения
        Me.cmbFIO.Text = VK.ReadValueFromSetFileByBank_ID("4512U_FIO")
        Me.tbDOLGNOST.Text = VK.ReadValueFromSetFileByBank_ID("4512U_DOL")
        Me.tbTELEFON.Text = VK.ReadValueFromSetFileByBank_ID("4512U_TEL")

        'Устанавливаем дату формирования файла
        Me.tbDATE_F.Text = Format(gBaseDate, "dd.MM.yyyy")

        'Устанавливаем порядковый номер файла
        Me.tbNUM_F.Text = GetNextFreeNUM_F().ToString

        'Устанавливаем наименование файла
        Call SetARJFileName()

        'Устанавливаем дату отправителя
        Me.tbDATE_O.Text = DATE_ADD_WORK_DAYS(1, Me.tbDATE_F.Text)

        ' The output folder starts from the global gPathToECC4512U_ARJ. One trailing backslash is
        ' removed so that later code can append "\" and a name without doubling it. A missing
        ' folder only produces a warning here; Check refuses to run until an existing folder is
        ' set.
        Me.TbFilePath.Text = gPathToECC4512U_ARJ.Trim

        If Me.TbFilePath.Text.Length > 0 Then
            If Me.TbFilePath.Text.Substring(Me.TbFilePath.Text.Length - 1, 1) = "\" Then
                Me.TbFilePath.Text = Me.TbFilePath.Text.Substring(0, Me.TbFilePath.Text.Length - 1)
            End If

            If Not Directory.Exists(Me.TbFilePath.Text) Then
                MsgBox("Указан не существующий путь к каталогу с архивными файлами.", MsgBoxStyle.Exclamation, Me.Text)
            End If
        End If

        ' The source folder is handled differently from the output folder. If it is missing, the
        ' select and make buttons are disabled and the grid is not filled, because every later
        ' step reads files from it. If the global path is empty, nothing is listed until the user
        ' picks a folder with BtnFolderBrowserEM.
        Me.TbFilePathToEM.Text = gPathToECC4512U_KA_Secret.Trim

        If Me.TbFilePathToEM.Text.Length > 0 Then
            If Me.TbFilePathToEM.Text.Substring(Me.TbFilePathToEM.Text.Length - 1, 1) = "\" Then
                Me.TbFilePathToEM.Text = Me.TbFilePathToEM.Text.Substring(0, Me.TbFilePathToEM.Text.Length - 1)
            End If

            If Not Directory.Exists(Me.TbFilePathToEM.Text) Then
                MsgBox("Указан не существующий путь к каталогу для ЭКВТ, подписанных УКЭП и зашифрованных.", MsgBoxStyle.Exclamation, Me.Text)
                Me.btnSelectAll.Enabled = False
                Me.btnUnSelectAll.Enabled = False
                Me.btnMakeFile.Enabled = False
            Else
                Call FillGrid_PS(TbFilePathToEM.Text)
            End If
        End If

        Me.cmbFIO.Focus()

        SetLabelsBold(CType(Me, Control))
    End Sub

    ' ========== Функция выбора следующего порядкового номера файла ============ 
    ' ===                                                                    === 
    ' ===                               (3)                                  === 
    ' ===========================================================================
    Private Function GetNextFreeNUM_F() As Integer
        ' Asks U4512_ECVT_DEF_NUM_F for the NUM_F value for this bank and the date in tbDATE_F,
        ' and returns it from the first row of the first result table. It returns 0 when the date
        ' field is blank or the call fails; on failure an error is shown first. A 0 lands in
        ' tbNUM_F, and Check rejects numbers not above 0, so the user then has to type a number.
        Dim DS As New DataSet

        GetNextFreeNUM_F = 0

        If Me.tbDATE_F.Text.Trim.Length > 0 Then
            Try
                Dim sCMD As String
                sCMD = "EXECUTE U4512_ECVT_DEF_NUM_F @BANK_ID	  = " + gBANK_ID.ToString + _
                                                  ",  @DATE_F	  = " + FormatDateForSQL(Me.tbDATE_F.Text.Trim)

                Dim DACommand As New SqlDataAdapter(sCMD, gConString)
                DACommand.SelectCommand.CommandTimeout = gCommandTimeout
                DACommand.Fill(DS)

                ' Only the NUM_F column of the first row is read; an empty result set throws here
                ' and is reported through the Catch like any other failure.
                GetNextFreeNUM_F = Convert.ToInt32(DS.Tables(0).Rows(0)("NUM_F"))

            Catch ex As Exception
                GetNextFreeNUM_F = 0
                MsgError("Ошибка при вычислении Номера архивного файла (процедура U4512_ECVT_DEF_NUM_F).  " & vbCrLf & _
                         ex.Message.ToString, "Сообщение об ошибке")
            Finally
                gConString.Close()
            End Try
        End If
    End Function

    'Процедура удаления заголовка ЭКВТ
    Public Shared Sub DeleteNUM_F(ByVal sFileID As String)
        ' Deletes the header record with the given FILE_ID through U4512_ECVT_DELETE.
        ' AddDetailsArchive calls it on each of its failure paths, in line with its message that
        ' the archive will be missing from the journal. Return code 10 shows an error and other
        ' non-zero codes are not reported. Exceptions are shown but not rethrown, so a caller
        ' cannot tell whether the delete succeeded.
        Dim DS As New DataSet

        Try
            Dim sCMD As String
            sCMD = "EXECUTE U4512_ECVT_DELETE @BANK_ID	        = " + gBANK_ID.ToString + _
                                         ", @FILE_ID          = @pFILE_ID" + _
                                         ", @RC               = 0"

            Dim DACommand As New SqlDataAdapter(sCMD, gConString)
            DACommand.SelectCommand.CommandTimeout = gCommandTimeout
            DACommand.SelectCommand.Parameters.AddWithValue("@pFILE_ID", sFileID)
            DACommand.Fill(DS)

            Dim RC As Int32 = DS.Tables(0).Rows(0)("RC")
            If RC <> 0 Then
                If RC = 10 Then
                    MsgError("Ошибка при удалении заголовка архивного файла ежедневного обмена.  " & vbCrLf & _
                             "", "Сообщение об ошибке")
                End If
            End If

        Catch ex As Exception
            MsgError("Ошибка при удалении заголовка архивного файла ежедневного обмена.  " & vbCrLf & _
                     ex.Message.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the output folder through the ByRef argument. When chkNewDirectory is ticked and the
    ''' subfolder name is not blank, the name is appended and the subfolder is created if missing.
    ''' Example: "D:\Out" with "Batch1" gives "D:\Out\Batch1". The subfolder is created before
    ''' MakeFileARJ runs, so it remains even if archiving fails afterwards.
    ''' </summary>
    Private Sub FillFullPathToARJ(ByRef Path As String)

        Path = Me.TbFilePath.Text.Trim

        If Me.chkNewDirectory.Checked And Me.tbNewDirectory.Text.Trim.Length > 0 Then
            Path = Path + "\" + Me.tbNewDirectory.Text.Trim
            If Not Directory.Exists(Path) Then
                Directory.CreateDirectory(Path)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Runs one archiving pass. The protocol is created and headed before the form is disabled, so
    ''' a protocol failure exits with the form still usable. Whether MakeFileARJ succeeds or fails,
    ''' the number and the grid are then refreshed, the protocol is closed and shown, and the form
    ''' is enabled again.
    ''' </summary>
    Private Sub btnMakeFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakeFile.Click
        Dim sMessage As String = ""
        Dim sFullPathToARJ As String = ""
        Dim iCount As Int32 = 0
        If Check() = False Then
            Exit Sub
        End If

        Call FillFullPathToARJ(sFullPathToARJ)

        Dim iNFileProtokol As Int32 = 0
        Dim iError As Int32 = 0

        ' Builds a yyyyMMddHHmm stamp for the protocol name. Month and day are zero-padded and
        ' inserted into the format string, where Format copies digits unchanged: month 5 and day 9
        ' give the pattern "yyyy0509", which yields the year of gBaseDate followed by "0509". Hour
        ' and minute come from the clock, not from gBaseDate, so at 14:30 the name ends
        ' "05091430.txt".
        Dim sDateString = Format(gBaseDate, "yyyy" + If(gBaseDate.Month >= 10, gBaseDate.Month.ToString, "0" + gBaseDate.Month.ToString) + If(gBaseDate.Day >= 10, gBaseDate.Day.ToString, "0" + gBaseDate.Day.ToString)) + Format(Date.Now, "HHmm")
        ' This local variable shadows the field of the same name. The field is set only after the
        ' run finishes, and setting it is what lets btnProtocol_Click find the file.
        Dim sFileProtokol As String = gPathProtokol + "\ECVT_ARJ_" + sDateString + ".txt"
        ' A non-zero result from MakeProtokol ends the click at once. A failure of
        ' MakeTitleProtokol below also ends it, but closes file number iNFileProtokol first.
        iError = MakeProtokol(sFileProtokol, iNFileProtokol)
        If iError <> 0 Then
            Exit Sub
        End If

        iError = MakeTitleProtokol(sFileProtokol, iNFileProtokol, sFullPathToARJ)
        If iError <> 0 Then
            FileClose(iNFileProtokol)
            Exit Sub
        End If


        ' Disabling the input groups and buttons keeps the user from editing fields or starting a
        ' second run while MakeFileARJ pumps messages with Application.DoEvents.
        Call SetFormDisabled()

        If MakeFileARJ(sFullPathToARJ, iNFileProtokol, sFileProtokol) = True Then
            ' aNameFileArc always keeps one empty slot after its last name, so its upper bound
            ' equals the number of archives. A bound of 1 means exactly one archive and selects
            ' the singular message; the loop below stops one short of the bound to skip the empty
            ' slot.
            If UBound(aNameFileArc, 1) = 1 Then
                sMessage = "Архивный файл " + vbCrLf + _
                    aNameFileArc(0) + vbCrLf + vbCrLf + _
                    "успешно сформирован и записан в каталог " + vbCrLf + _
                    sFullPathToARJ + "." + vbCrLf + vbCrLf + _
                              "Внимание !" + vbCrLf + _
                    "Перед отправкой в территориальное учреждение Банка России " + _
                    "архивный файл необходимо снабдить кодом аутентификации."
            Else
                sMessage = "Архивные файлы: " + vbCrLf
                Dim iIndex As Int32 = 0
                For iIndex = 0 To UBound(aNameFileArc, 1) - 1
                    sMessage = sMessage + "- " + aNameFileArc(iIndex) + vbCrLf
                Next

                sMessage = sMessage + vbCrLf + "успешно сформированы и записаны в каталог " + vbCrLf + _
                    sFullPathToARJ + "." + vbCrLf + vbCrLf + _
                    "Внимание !" + vbCrLf + _
                    "Перед отправкой в территориальное учреждение Банка России " + _
                    "архивные файлы необходимо снабдить кодом аутентификации."
            End If

            MsgBox(sMessage, MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox("Архивный файл не сформирован.", MsgBoxStyle.Information, Me.Text)
        End If

        'Обновляем Номер ЭКВТ
        Me.tbNUM_F.Text = GetNextFreeNUM_F().ToString

        ' Rescanning the source folder rebuilds DSXml, so the rows and ticks shown before the run
        ' are discarded. Files that were archived are still listed, because nothing is removed
        ' from the source folder.
        Call FillGrid_PS(TbFilePathToEM.Text)

        ' The protocol is closed before btnProtocol_Click opens it in Notepad, so all text written
        ' during the run is on disk by then.
        FileClose(iNFileProtokol)

        Me.sFileProtokol = sFileProtokol
        Me.btnProtocol.Visible = True
        btnProtocol_Click(Me, EventArgs.Empty)

        Call SetFormEnabled()

        'Сохраняем значения для последующих сеансов работы
        On Error Resume Next
        ' Each SetPrivateIni call has its own On Error Resume Next block, so a failure to store
        ' one value does not stop the others. The keys carry the bank ID prefix and the suffixes
        ' that the Load handler reads.
        SetPrivateIni(gAppName, gBANK_ID.ToString + "_4512U_FIO", Me.cmbFIO.Text, gBCCASSETFileName)
        On Error GoTo 0

        On Error Resume Next
        SetPrivateIni(gAppName, gBANK_ID.ToString + "_4512U_DOL", Me.tbDOLGNOST.Text, gBCCASSETFileName)
        On Error GoTo 0

        On Error Resume Next
        SetPrivateIni(gAppName, gBANK_ID.ToString + "_4512U_TEL", Me.tbTELEFON.Text, gBCCASSETFileName)
        On Error GoTo 0

        'Сохраняем в ini файл путь к архивным файлам
        If gPathToECC4512U_ARJ.Trim.Length = 0 Then
            'Сохраняем новое значение
            gPathToECC4512U_ARJ = Me.TbFilePath.Text.Trim
            ' The paths are written to the globals and the settings only when the global was
            ' empty. A path changed in the form for one run therefore does not replace an already
            ' configured path.
            On Error Resume Next
            SetPath(False, "PathToECC4512U_ARJ", Me.TbFilePath.Text.Trim)
            On Error GoTo 0
        End If

        If gPathToECC4512U_KA_Secret.Trim.Length = 0 Then
            'Сохраняем новое значение
            gPathToECC4512U_KA_Secret = Me.TbFilePathToEM.Text.Trim
            On Error Resume Next
            SetPath(False, "PathToECC4512U_KA_Secret", Me.TbFilePathToEM.Text.Trim)
            On Error GoTo 0
        End If

    End Sub

    ''' <summary>
    ''' Produces archives for the ticked rows and logs them to the open protocol file
    ''' iNFileProtokol. It first checks that ARJ32.EXE, the output folder and the system temp folder
    ''' exist. It then creates two GUID-named temp folders: sPathToDirForFiles collects the files of
    ''' the current group, and sPathToDirForFilesEd collects the finished archives. Every failure
    ''' shows a message, writes it to the protocol, removes the temp folders it can, and returns
    ''' False; archives already copied to the output folder stay there.
    ''' </summary>
    Private Function MakeFileARJ(ByVal sFullPathToARJ As String, ByVal iNFileProtokol As Int32, ByVal sNameFileProtokol As String) As Boolean
        Dim bRC As Boolean = False

        Dim sPathToARJ32 As String

        Dim sPathToEcviForArchive As String = ""
        Dim sNameFileEC As String
        Dim sNameFileUKEP As String
        Dim sGuidDirCur As String = ""
        Dim sPathToDirForFiles As String = ""
        Dim sGuidDirEd As String = ""
        Dim sPathToDirForFilesEd As String = ""
        Dim sNameFileArc As String = ""
        Dim sPathToNewARJ As String = ""
        Dim idx As Integer
        Dim iPartCur As Integer = 1
        ' aNameFileArc is reset to one empty slot. Each added name fills the last slot and grows
        ' the array by one, which keeps UBound equal to the archive count that btnMakeFile_Click
        ' and MakeFootProtokol rely on. aNameFile and aNameFileUKEP follow the same convention and
        ' are paired by index.
        ReDim aNameFileArc(0)
        Dim aNameFile(0) As String
        Dim aNameFileUKEP(0) As String
        Dim bNameFileUKEP As Boolean = True
        ' The size variables hold byte counts returned by DefFileSize. iSizeSumm is the number of
        ' bytes already copied into the current group folder.
        Dim iSizeSumm As Object = 0
        Dim iSizeEC As Object = 0
        Dim iSizeUKEP As Object = 0
        Dim iRC As Integer = 0

        Dim sSystemTempDir As String = ""
        Dim sMsgError As String = ""

        MakeFileARJ = False

        ' Директория, где находятся файлы
        sPathToEcviForArchive = Me.TbFilePathToEM.Text.Trim
        ' Trailing separators and spaces are trimmed so that every file path below can be built as
        ' folder + "\" + name.
        sPathToEcviForArchive = sPathToEcviForArchive.TrimEnd(Path.DirectorySeparatorChar, " "c)

        ' Путь к ARJ32.EXE
        sPathToARJ32 = gAppBCCASPath.TrimEnd(Path.DirectorySeparatorChar, " "c) + "\ARJ32.EXE"
        ' Проверка наличия программы ARJ32.EXE
        If File.Exists(sPathToARJ32) = False Then
            ' ARJ32.EXE is expected directly in gAppBCCASPath. Without it nothing is staged, and
            ' the run ends before any temp folder exists.
            sMsgError = "Не найден файл :" + vbCrLf + _
                      sPathToARJ32
            Beep()
            MsgBox(sMsgError, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Print(iNFileProtokol, sMsgError + vbCrLf)
            Exit Function
        End If

        sFullPathToARJ = sFullPathToARJ.TrimEnd(Path.DirectorySeparatorChar, " "c)
        If Directory.Exists(sFullPathToARJ) = False Then
            sMsgError = "Не найден каталог для архивных файлов :" + vbCrLf + _
                      sFullPathToARJ
            Beep()
            MsgBox(sMsgError, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Print(iNFileProtokol, sMsgError + vbCrLf)
            Exit Function
        End If

        ' Имя системного каталога временных файлов. 
        sSystemTempDir = Path.GetTempPath()
        sSystemTempDir = sSystemTempDir.TrimEnd(Path.DirectorySeparatorChar, " "c)
        ' An empty temp path after trimming counts as a failure before any folder is created.
        If sSystemTempDir.Trim.Length = 0 Then
            sMsgError = "Не удалось определить путь к системному каталогу временных файлов."
            Beep()
            MsgBox(sMsgError, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Print(iNFileProtokol, sMsgError + vbCrLf)
            Exit Function
        End If

        If Directory.Exists(sSystemTempDir) = False Then
            sMsgError = "Не найден системный каталог временных файлов :" + vbCrLf + _
                          sSystemTempDir
            Beep()
            MsgBox(sMsgError, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Print(iNFileProtokol, sMsgError + vbCrLf)
            Exit Function
        End If

        ' Случайное уникальное имя каталога
        ' находящегося в каталоге временных файлов
        sGuidDirCur = Guid.NewGuid.ToString()

        ' Полное имя текущего каталога
        ' находящегося в каталоге временных файлов
        sPathToDirForFiles = sSystemTempDir + "\" + sGuidDirCur

        ' Создание полного имени текущего каталога
        ' находящегося в каталоге временных файлов
        Try
            ' The folder name is a new GUID, so it does not clash with leftovers from earlier
            ' runs. The Directory.Exists check after the Try confirms the folder really exists
            ' before any file is copied into it.
            If Directory.Exists(sPathToDirForFiles) = False Then
                Directory.CreateDirectory(sPathToDirForFiles)
            End If
        Catch ex As Exception
            sMsgError = "Ошибка создания подкаталога :" + vbCrLf + _
                     sGuidDirCur + vbCrLf + _
                     "в каталоге временных файлов :" + vbCrLf + _
                     sSystemTempDir + vbCrLf + vbCrLf + _
                     "Архивный файл не сформирован."
            ' Вывод ошибки
            Beep()
            MsgBox(sMsgError, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Print(iNFileProtokol, sMsgError + vbCrLf)
            Exit Function
        End Try

        ' Проверка наличия каталога sPathToDirForFiles
        ' находящегося в каталоге временных файлов
        If Directory.Exists(sPathToDirForFiles) = False Then
            sMsgError = "Не найден каталог :" + vbCrLf + _
                          sPathToDirForFiles
            ' Вывод ошибки
            Beep()
            MsgBox(sMsgError, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Print(iNFileProtokol, sMsgError + vbCrLf)
            Exit Function
        End If

        ' Случайное уникальное имя каталога
        ' находящегося в каталоге временных файлов
        sGuidDirEd = Guid.NewGuid.ToString()

        ' Полное имя текущего каталога
        ' находящегося в каталоге временных файлов
        sPathToDirForFilesEd = sSystemTempDir + "\" + sGuidDirEd

        ' Создание полного имени текущего каталога
        ' находящегося в каталоге временных файлов
        Try
            ' The second GUID folder receives the finished archives. If it cannot be created, the
            ' first folder is removed before returning, since nothing has been copied yet.
            If Directory.Exists(sPathToDirForFilesEd) = False Then
                Directory.CreateDirectory(sPathToDirForFilesEd)
            End If
        Catch ex As Exception
            sMsgError = "Ошибка создания подкаталога :" + vbCrLf + _
                     sGuidDirEd + vbCrLf + _
                     "в каталоге временных файлов :" + vbCrLf + _
                     sSystemTempDir + vbCrLf + vbCrLf + _
                     "Архивный файл не сформирован."
            ' Вывод ошибки
            Beep()
            MsgBox(sMsgError, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Print(iNFileProtokol, sMsgError + vbCrLf)

            ' Попытка удаления каталога
            Try
                My.Computer.FileSystem.DeleteDirectory(sPathToDirForFiles, FileIO.DeleteDirectoryOption.DeleteAllContents)
            Catch exd As Exception
            End Try

            Exit Function
        End Try

        ' Проверка наличия каталога sPathToDirForFilesEd
        ' находящегося в каталоге временных файлов
        If Directory.Exists(sPathToDirForFilesEd) = False Then
            sMsgError = "Не найден каталог :" + vbCrLf + _
                          sPathToDirForFilesEd
            ' Вывод ошибки
            Beep()
            MsgBox(sMsgError, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Print(iNFileProtokol, sMsgError + vbCrLf)

            ' Попытка удаления каталога
            Try
                My.Computer.FileSystem.DeleteDirectory(sPathToDirForFiles, FileIO.DeleteDirectoryOption.DeleteAllContents)
            Catch exd As Exception
            End Try

            Exit Function
        End If

        ' The status label text is saved so that every exit path below can restore it. DoEvents
        ' lets the label repaint, because the whole loop runs on the UI thread.
        Cursor.Current = Cursors.WaitCursor
        Dim sLbToolBar As String = LbToolBar.Text

        LbToolBar.Text = "Подготовка к архивированию выбранных ЭКВТ ..."
        Application.DoEvents()

        ' Формирование списка ЭКВТ для архивации
        For idx = 0 To DSXml.Tables(0).Rows.Count - 1
            ' A row is included when its SELECT_FLAG is True. The flag is read through
            ' ts.MappingName and the names through index 0; after FillGrid_PS both address the
            ' same "FILE_INFO" table. Grid order decides which files share a group. FileNameUKEP
            ' is empty when no UKEP file was assigned to the row.
            If DSXml.Tables(ts.MappingName.Trim().ToString).Rows(idx)("SELECT_FLAG") = True Then
                ReDim Preserve aNameFile(UBound(aNameFile, 1) + 1)
                aNameFile(UBound(aNameFile, 1) - 1) = DSXml.Tables(0).Rows(idx)("FileName").ToString().Trim()

                ReDim Preserve aNameFileUKEP(UBound(aNameFileUKEP, 1) + 1)
                aNameFileUKEP(UBound(aNameFileUKEP, 1) - 1) = DSXml.Tables(0).Rows(idx)("FileNameUKEP").ToString().Trim()
            End If
        Next idx
        ' iPartCur starts one below the number in tbNUM_F because it is incremented before each
        ' archive name is made. With tbNUM_F "7" the archives are numbered 007, 008 and so on.
        ' Check has already required a number above 0.
        iPartCur = CInt(Me.tbNUM_F.Text.Trim)
        iPartCur = iPartCur - 1

        ' Because of the spare-slot convention, the upper bound of aNameFile equals the number of
        ' ticked rows.
        LbToolBar.Text = "Архивирование " + UBound(aNameFile, 1).ToString + " выбранных ЭКВТ ..."
        Application.DoEvents()

        ' Each ticked file goes through the same steps in grid order: existence check, optional
        ' UKEP check, size lookup, a possible flush of the current group, then a copy into the
        ' current group folder.
        For idx = 0 To UBound(aNameFile, 1) - 1
            ' Имя файла электронного сообщения, 
            ' подлежащего архивации
            sNameFileEC = aNameFile(idx)
            sNameFileUKEP = aNameFileUKEP(idx)

            LbToolBar.Text = "Архивирование " + sNameFileEC + " ..."
            Application.DoEvents()

            ' Проверка наличия файла электронного сообщения 
            ' в sPathToEcviForArchive
            If File.Exists(sPathToEcviForArchive + "\" + sNameFileEC) = False Then
                ' A missing ECVT file ends the whole run. A missing UKEP file, checked below, only
                ' causes a warning, and the ECVT is archived without it.
                sMsgError = "Не найден файл ЭКВТ :" + vbCrLf + _
                            sNameFileEC + vbCrLf + _
                          "в каталоге :" + vbCrLf + _
                          sPathToEcviForArchive + vbCrLf + vbCrLf + _
                          "Архивный файл не сформирован."
                Beep()
                MsgBox(sMsgError, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                LbToolBar.Text = sLbToolBar
                Cursor.Current = Cursors.Default
                Print(iNFileProtokol, sMsgError + vbCrLf)

                ' Попытка удаления каталога
                Try
                    My.Computer.FileSystem.DeleteDirectory(sPathToDirForFiles, FileIO.DeleteDirectoryOption.DeleteAllContents)
                Catch exd As Exception
                End Try

                ' Попытка удаления каталога
                Try
                    My.Computer.FileSystem.DeleteDirectory(sPathToDirForFilesEd, FileIO.DeleteDirectoryOption.DeleteAllContents)
                Catch exd As Exception
                End Try

                Exit Function
            End If

            ' Проверка наличия файла УКЭП в sPathToEcviForArchive
            bNameFileUKEP = True
            ' bNameFileUKEP decides whether the UKEP file's size is counted and whether the file
            ' is copied. It is False when the row has no UKEP name or the named file is gone. For
            ' split-archive parts other than the last, CheckExistUKEP_ARJ leaves FileNameUKEP
            ' empty, so only the last part takes the UKEP file along.
            If sNameFileUKEP.Trim.Length > 0 Then
                If File.Exists(sPathToEcviForArchive + "\" + sNameFileUKEP) = False Then
                    bNameFileUKEP = False
                    sMsgError = "Не найден файл УКЭП :" + vbCrLf + _
                                sNameFileUKEP + vbCrLf + _
                               "в каталоге :" + vbCrLf + _
                                sPathToEcviForArchive
                    Beep()
                    MsgBox(sMsgError, MsgBoxStyle.Information, "Предупреждающее сообщение")
                    Print(iNFileProtokol, sMsgError + vbCrLf)
                End If
            Else
                bNameFileUKEP = False
            End If

            ' Определение размера файла электронного сообщения
            iSizeEC = 0
            ' DefFileSize returns the byte count through its second argument. These sizes feed the
            ' 5 242 880-byte grouping test that follows.
            If DefFileSize(sPathToEcviForArchive + "\" + sNameFileEC, iSizeEC) = False Then
                sMsgError = "Ошибка при определении размера файла ЭКВТ :" + vbCrLf + _
                            sNameFileEC + vbCrLf + vbCrLf + _
                          "Архивный файл не сформирован."
                Beep()
                MsgBox(sMsgError, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                LbToolBar.Text = sLbToolBar
                Cursor.Current = Cursors.Default
                Print(iNFileProtokol, sMsgError + vbCrLf)

                ' Попытка удаления каталога
                Try
                    My.Computer.FileSystem.DeleteDirectory(sPathToDirForFiles, FileIO.DeleteDirectoryOption.DeleteAllContents)
                Catch exd As Exception
                End Try

                ' Попытка удаления каталога
                Try
                    My.Computer.FileSystem.DeleteDirectory(sPathToDirForFilesEd, FileIO.DeleteDirectoryOption.DeleteAllContents)
                Catch exd As Exception
                End Try

                Exit Function
            End If


            ' Определение размера файла УКЭП
            iSizeUKEP = 0
            ' The UKEP size counts only when the file will actually be copied; otherwise it stays
            ' 0, so the group total matches what is in the folder.
            If bNameFileUKEP = True Then
                If DefFileSize(sPathToEcviForArchive + "\" + sNameFileUKEP, iSizeUKEP) = False Then
                    sMsgError = "Ошибка при определении размера файла УКЭП :" + vbCrLf + _
                                sNameFileUKEP + vbCrLf + vbCrLf + _
                              "Архивный файл не сформирован."
                    Beep()
                    MsgBox(sMsgError, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    LbToolBar.Text = sLbToolBar
                    Cursor.Current = Cursors.Default
                    Print(iNFileProtokol, sMsgError + vbCrLf)

                    ' Попытка удаления каталога
                    Try
                        My.Computer.FileSystem.DeleteDirectory(sPathToDirForFiles, FileIO.DeleteDirectoryOption.DeleteAllContents)
                    Catch exd As Exception
                    End Try

                    ' Попытка удаления каталога
                    Try
                        My.Computer.FileSystem.DeleteDirectory(sPathToDirForFilesEd, FileIO.DeleteDirectoryOption.DeleteAllContents)
                    Catch exd As Exception
                    End Try

                    Exit Function
                End If
            Else
                iSizeUKEP = 0
            End If

            ' Проверка размера общего объёма информации
            ' в каталоге sPathToDirForFiles текущего архива 
            If idx <> 0 And iSizeSumm + iSizeEC + iSizeUKEP > 5242880& Then
                ' Формирование очередного номера части многотомного архивного файла
                iPartCur = iPartCur + 1

                ' Формирование наименования текущего архивного файла
                sNameFileArc = MakeARJFileName(iPartCur)

                ' Формирование полного имени текущего архивного файла
                sPathToNewARJ = sPathToDirForFilesEd.Trim + "\" + sNameFileArc

                ' Добавление текущего архивного файла в список 
                ' сформированных архивных файлов
                ReDim Preserve aNameFileArc(UBound(aNameFileArc, 1) + 1)
                ' When adding the current file would take the group over 5 242 880 bytes, the
                ' group collected so far is archived first. The first file is exempt because the
                ' group is still empty then. The archive name gets the next part number and is
                ' recorded before the archiver runs, so it stays in aNameFileArc even if archiving
                ' fails and the function returns False.
                aNameFileArc(UBound(aNameFileArc, 1) - 1) = sNameFileArc

                Try
                    ' Any old archive with the same name in the archive temp folder is deleted
                    ' first. Errors from Kill, such as the file not existing, are ignored.
                    Kill(sPathToNewARJ)
                Catch ex As Exception
                End Try

                ' The archiver is tried at most four times. After each failed attempt the user is
                ' asked whether to retry, and answering No ends the loop at once with bRC False.
                bRC = False
                iRC = 0
                While Not bRC AndAlso iRC < 4
                    iRC = iRC + 1
                    ' The whole group folder is passed to the archiver with the mask "*.*", so the
                    ' archive holds exactly the files copied for this group.
                    bRC = AddFolderToArjArchive(sPathToNewARJ, sPathToDirForFiles, 0, "*.*", 0, Nothing, 0, True)
                    If Not bRC Then
                        If Message.Question("Произошла ошибка при архивации информации.", "Повторить попытку формирования архива ?", Me.Text, True) = DialogResult.No Then
                            Exit While
                        End If
                    End If
                End While

                If Not bRC Then
                    sMsgError = "Ошибка добавления файлов в архив :" + vbCrLf + _
                                  sPathToNewARJ + vbCrLf + _
                                "из каталога :" + vbCrLf + _
                                 sPathToDirForFiles + vbCrLf + vbCrLf + _
                              "Архивный файл не сформирован."
                    Beep()
                    MsgBox(sMsgError, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    LbToolBar.Text = sLbToolBar
                    Cursor.Current = Cursors.Default
                    Print(iNFileProtokol, sMsgError + vbCrLf)

                    ' Попытка удаления каталога
                    Try
                        My.Computer.FileSystem.DeleteDirectory(sPathToDirForFiles, FileIO.DeleteDirectoryOption.DeleteAllContents)
                    Catch exd As Exception
                    End Try

                    ' Попытка удаления каталога
                    Try
                        My.Computer.FileSystem.DeleteDirectory(sPathToDirForFilesEd, FileIO.DeleteDirectoryOption.DeleteAllContents)
                    Catch exd As Exception
                    End Try

                    Exit Function
                End If

                ' Удаление каталога sPathToDirForFiles
                ' находящегося в каталоге временных файлов
                Try
                    ' After a successful archive, the group folder is deleted and a new GUID
                    ' folder is created for the next group. If that creation fails, only the
                    ' archive folder is removed, since the old group folder is already gone.
                    My.Computer.FileSystem.DeleteDirectory(sPathToDirForFiles, FileIO.DeleteDirectoryOption.DeleteAllContents)

                Catch exd As Exception
                End Try

                ' Создание случайного уникального имени каталога
                ' находящегося в каталоге временных файлов
                sGuidDirCur = Guid.NewGuid.ToString()

                ' Формирование полного имени текущего каталога
                ' находящегося в каталоге временных файлов
                sPathToDirForFiles = sSystemTempDir + "\" + sGuidDirCur

                ' Создание полного имени текущего каталога
                ' находящегося в каталоге временных файлов
                Try
                    If Directory.Exists(sPathToDirForFiles) = False Then
                        Directory.CreateDirectory(sPathToDirForFiles)
                    End If
                Catch ex As Exception
                    sMsgError = "Ошибка создания подкаталога :" + vbCrLf + _
                             sGuidDirCur + vbCrLf + _
                             "в каталоге временных файлов :" + vbCrLf + _
                             sSystemTempDir + vbCrLf + vbCrLf + _
                             "Архивный файл не сформирован."
                    ' Вывод ошибки
                    Beep()
                    MsgBox(sMsgError, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    Print(iNFileProtokol, sMsgError + vbCrLf)

                    ' Попытка удаления каталога
                    Try
                        My.Computer.FileSystem.DeleteDirectory(sPathToDirForFilesEd, FileIO.DeleteDirectoryOption.DeleteAllContents)
                    Catch exd As Exception
                    End Try

                    Exit Function
                End Try

                ' Проверка наличия каталога sPathToDirForFiles
                ' находящегося в каталоге временных файлов
                If Directory.Exists(sPathToDirForFiles) = False Then
                    sMsgError = "Не найден каталог :" + vbCrLf + _
                                  sPathToDirForFiles
                    ' Вывод ошибки
                    Beep()
                    MsgBox(sMsgError, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    Print(iNFileProtokol, sMsgError + vbCrLf)

                    ' Попытка удаления каталога
                    Try
                        My.Computer.FileSystem.DeleteDirectory(sPathToDirForFilesEd, FileIO.DeleteDirectoryOption.DeleteAllContents)
                    Catch exd As Exception
                    End Try

                    Exit Function
                End If
                ' Worked example with files of 3 MB, 2.5 MB and 1 MB. The first file starts the
                ' group at 3 MB. The second would bring it to 5.5 MB, so the first group is
                ' archived and the total is reset here. The second and third files then go into
                ' the new group for a total of 3.5 MB, and the block after the loop archives them,
                ' giving two archives.
                iSizeSumm = 0
            End If

            ' Копирование файла с электронным сообщением 
            ' во временный каталог
            Try
                ' Copying overwrites a file of the same name in the group folder. The source is
                ' TbFilePathToEM, the same folder that the existence and size checks used.
                File.Copy(Me.TbFilePathToEM.Text.Trim + "\" + sNameFileEC, sPathToDirForFiles + "\" + sNameFileEC, True)
            Catch ex As Exception
                sMsgError = "Ошибка копирования файла :" + vbCrLf + _
                            sNameFileEC + vbCrLf + _
                          "из каталога :" + vbCrLf + _
                           Me.TbFilePathToEM.Text.Trim + vbCrLf + _
                          "в каталог :" + vbCrLf + _
                           sPathToDirForFiles + vbCrLf + vbCrLf + _
                          "Архивный файл не сформирован."
                Beep()
                MsgBox(sMsgError, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                LbToolBar.Text = sLbToolBar
                Cursor.Current = Cursors.Default
                Print(iNFileProtokol, sMsgError + vbCrLf)

                ' Попытка удаления каталога
                Try
                    My.Computer.FileSystem.DeleteDirectory(sPathToDirForFiles, FileIO.DeleteDirectoryOption.DeleteAllContents)
                Catch exd As Exception
                End Try

                ' Попытка удаления каталога
                Try
                    My.Computer.FileSystem.DeleteDirectory(sPathToDirForFilesEd, FileIO.DeleteDirectoryOption.DeleteAllContents)
                Catch exd As Exception
                End Try

                Exit Function
            End Try

            ' Копирование файла с УКЭП во временный каталог
            If bNameFileUKEP = True Then
                Try
                    File.Copy(Me.TbFilePathToEM.Text.Trim + "\" + sNameFileUKEP, sPathToDirForFiles + "\" + sNameFileUKEP, True)
                Catch ex As Exception
                    sMsgError = "Ошибка копирования файла :" + vbCrLf + _
                                sNameFileUKEP + vbCrLf + _
                              "из каталога :" + vbCrLf + _
                               Me.TbFilePathToEM.Text.Trim + vbCrLf + _
                              "в каталог :" + vbCrLf + _
                               sPathToDirForFiles + vbCrLf + vbCrLf + _
                          "Архивный файл не сформирован."
                    Beep()
                    MsgBox(sMsgError, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    LbToolBar.Text = sLbToolBar
                    Cursor.Current = Cursors.Default
                    Print(iNFileProtokol, sMsgError + vbCrLf)

                    ' Попытка удаления каталога
                    Try
                        My.Computer.FileSystem.DeleteDirectory(sPathToDirForFiles, FileIO.DeleteDirectoryOption.DeleteAllContents)
                    Catch exd As Exception
                    End Try

                    ' Попытка удаления каталога
                    Try
                        My.Computer.FileSystem.DeleteDirectory(sPathToDirForFilesEd, FileIO.DeleteDirectoryOption.DeleteAllContents)
                    Catch exd As Exception
                    End Try

                    Exit Function
                End Try
            End If

            '  Вычисление суммарного размера файлов в текущем каталоге
            iSizeSumm = iSizeSumm + iSizeEC + iSizeUKEP

            'очистка переменных
            iSizeEC = 0
            ' iSizeSumm now includes the file just copied. The next iteration compares this
            ' running total plus the next file's size against the limit.
            iSizeUKEP = 0
        Next


        If iSizeSumm > 0 Then
            ' Формирование очередного номера части многотомного архивного файла
            iPartCur = iPartCur + 1

            ' Формирование наименования текущего архивного файла
            sNameFileArc = MakeARJFileName(iPartCur)

            ' Формирование полного имени текущего архивного файла
            sPathToNewARJ = sPathToDirForFilesEd.Trim + "\" + sNameFileArc

            ' Добавление текущего архивного файла в список 
            ' сформированных архивных файлов
            ReDim Preserve aNameFileArc(UBound(aNameFileArc, 1) + 1)
            ' The last group is archived after the loop in the same way as inside it. This happens
            ' only when iSizeSumm is positive, so a group whose files total 0 bytes gets no
            ' archive.
            aNameFileArc(UBound(aNameFileArc, 1) - 1) = sNameFileArc

            Try
                Kill(sPathToNewARJ)
            Catch ex As Exception
            End Try

            bRC = False
            iRC = 0
            While Not bRC AndAlso iRC < 4
                iRC = iRC + 1
                bRC = AddFolderToArjArchive(sPathToNewARJ, sPathToDirForFiles, 0, "*.*", 0, Nothing, 0, True)
                If Not bRC Then
                    If Message.Question("Произошла ошибка при архивации информации.", "Повторить попытку формирования архива ?", Me.Text, True) = DialogResult.No Then
                        Exit While
                    End If
                End If
            End While

            If Not bRC Then
                sMsgError = "Ошибка добавления файлов в архив :" + vbCrLf + _
                              sPathToNewARJ + vbCrLf + _
                            "из каталога :" + vbCrLf + _
                             sPathToDirForFiles + vbCrLf + vbCrLf + _
                          "Архивный файл не сформирован."
                Beep()
                MsgBox(sMsgError, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                LbToolBar.Text = sLbToolBar
                Cursor.Current = Cursors.Default
                Print(iNFileProtokol, sMsgError + vbCrLf)

                ' Попытка удаления каталога
                Try
                    My.Computer.FileSystem.DeleteDirectory(sPathToDirForFiles, FileIO.DeleteDirectoryOption.DeleteAllContents)
                Catch exd As Exception
                End Try

                ' Попытка удаления каталога
                Try
                    My.Computer.FileSystem.DeleteDirectory(sPathToDirForFilesEd, FileIO.DeleteDirectoryOption.DeleteAllContents)
                Catch exd As Exception
                End Try

                Exit Function
            End If

            ' Удаление каталога sPathToDirForFiles
            ' находящегося в каталоге временных файлов
            Try
                My.Computer.FileSystem.DeleteDirectory(sPathToDirForFiles, FileIO.DeleteDirectoryOption.DeleteAllContents)

            Catch exd As Exception
            End Try
        End If

        ' Копирование всех архивных файлов из временного каталога 
        ' в каталог для архивных файлов
        For idx = 0 To UBound(aNameFileArc, 1) - 1
            ' Finished archives are copied from the archive temp folder to the output folder,
            ' overwriting files of the same name. A failure stops the run: archives copied before
            ' it stay in the output folder, and none of them is registered in the database.
            Try
                File.Copy(sPathToDirForFilesEd.Trim + "\" + aNameFileArc(idx), sFullPathToARJ.Trim + "\" + aNameFileArc(idx), True)

            Catch ex As Exception
                sMsgError = "Ошибка копирования файла :" + vbCrLf + _
                              aNameFileArc(idx) + vbCrLf + _
                            "из каталога :" + vbCrLf + _
                             sPathToDirForFilesEd + vbCrLf + _
                            "в каталог :" + vbCrLf + _
                             sFullPathToARJ + vbCrLf + vbCrLf + _
                              "Архивный файл не сформирован."
                Beep()
                MsgBox(sMsgError, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                LbToolBar.Text = sLbToolBar
                Cursor.Current = Cursors.Default
                Print(iNFileProtokol, sMsgError + vbCrLf)

                ' Попытка удаления каталога
                Try
                    My.Computer.FileSystem.DeleteDirectory(sPathToDirForFilesEd, FileIO.DeleteDirectoryOption.DeleteAllContents)
                Catch exd As Exception
                End Try

                Exit Function
            End Try
        Next

        LbToolBar.Text = "Вывод результатов архивирования файлов в Журнал регистрации архивных файлов ..."
        Application.DoEvents()

        Dim strArchiveFileNames As String = ""
        Dim lsArchiveFileNames As New List(Of String)
        Dim intNomberFile As Int32 = 0
        ' Registration pass. For each archive, GetArchiveFileNames lists the names stored in it
        ' and AddHeadArchive inserts a header row. Every listed name, ECVT or UKEP, goes to the
        ' protocol with a running number that continues across archives. Only names that pass
        ' IsFileEC get a detail row. Their FileInfo is built from the source folder, so the dates
        ' and sizes recorded are those of the source files.
        For idx = 0 To UBound(aNameFileArc, 1) - 1

            lsArchiveFileNames.Clear()
            ' An archive whose contents cannot be listed, or that lists no names, gets no header
            ' row; a line saying the protocol is incomplete is written instead.
            If GetArchiveFileNames(sFullPathToARJ.Trim + "\" + aNameFileArc(idx), lsArchiveFileNames, strArchiveFileNames) Then
                If lsArchiveFileNames.Count > 0 Then
                    Dim FILE_ID As Int32 = 0
                    Dim bDetailsFailed As Boolean = False
                    Dim sMsgError_H As String = ""
                    'Добавляем заголовок архивного файла в таблицу U4512_ECVT
                    If AddHeadArchive(sFullPathToARJ.Trim, aNameFileArc(idx), FILE_ID, sMsgError_H) Then
                        'Вывод списка файлов ЭКВТ в протокол работы функции 
                        For icount As Int32 = 0 To lsArchiveFileNames.Count - 1
                            intNomberFile = intNomberFile + 1
                            ' Row layout: the running number right-aligned in 8 characters, three
                            ' spaces, the name left-aligned in 64 characters, three spaces, then
                            ' the archive name. This matches the column header written by
                            ' MakeTitleProtokol.
                            Print(iNFileProtokol, intNomberFile.ToString.PadLeft(8) + Space(3) + lsArchiveFileNames(icount).PadRight(64) + Space(3) + aNameFileArc(idx) + vbCrLf)

                            'определяем вид файла, получаем информацию об элементах ПС и выполняем запись в таблицу по информации об ЭКВТ
                            Dim myFileInfo As New FileInfo(sPathToEcviForArchive + "\" + lsArchiveFileNames(icount))
                            If Not bDetailsFailed AndAlso IsFileEC(myFileInfo) Then
                                Dim sMsgError_D As String = ""
                                ' A failed detail row is written to the protocol; the loop
                                ' continues with the next name but adds no more detail rows.
                                If AddDetailsArchive(aNameFileArc(idx), myFileInfo, FILE_ID, sMsgError_D) = False Then
                                    Print(iNFileProtokol, vbCrLf + sMsgError_D + vbCrLf + vbCrLf)
                                    bDetailsFailed = True
                                End If
                            End If
                        Next
                    Else
                        ' When the header cannot be inserted, none of this archive's names reach
                        ' the protocol; only the error text does.
                        Print(iNFileProtokol, vbCrLf + sMsgError_H + vbCrLf + vbCrLf)
                    End If
                Else
                    ' Вывод наименования архивного файла в протокол
                    sMsgError = "Архивный файл " & aNameFileArc(idx) + " не содержит файлов." + vbCrLf + _
                                "Протокол содержит неполную информацию."
                    Print(iNFileProtokol, sMsgError + vbCrLf)
                End If
            Else
                sMsgError = "Не удалось проверить архивный файл " & aNameFileArc(idx) + " на наличие файлов." + vbCrLf + _
                            "Протокол содержит неполную информацию."
                Print(iNFileProtokol, sMsgError + vbCrLf)
            End If
        Next idx

        ' Попытка удаления каталога
        Try
            ' Both temp folders are removed at the end. The group folder was normally already
            ' deleted after the last archive, so errors here are ignored.
            My.Computer.FileSystem.DeleteDirectory(sPathToDirForFiles, FileIO.DeleteDirectoryOption.DeleteAllContents)
        Catch exd As Exception
        End Try

        ' Попытка удаления каталога
        Try
            My.Computer.FileSystem.DeleteDirectory(sPathToDirForFilesEd, FileIO.DeleteDirectoryOption.DeleteAllContents)
        Catch exd As Exception
        End Try

        ' The footer receives the running count of listed names and the archive count, taken from
        ' the upper bound of aNameFileArc.
        MakeFootProtokol(sNameFileProtokol, iNFileProtokol, intNomberFile, UBound(aNameFileArc, 1))

        LbToolBar.Text = sLbToolBar
        Cursor.Current = Cursors.Default

        ' True means the archives were produced and copied to the output folder. Registration
        ' failures above appear only in the protocol and in message boxes; they do not change this
        ' result.
        MakeFileARJ = True

    End Function

    ''' <summary>
    ''' Returns the length of any file through pSize by reading FileInfo.Length. A missing or
    ''' unreadable file shows an error with the full exception text and returns False; in that case
    ''' the grid handlers leave the row's tick unchanged.
    ''' </summary>
    Public Function SizeARJ(ByVal FullPath As String, ByRef pSize As Long) As Boolean
        Try
            Dim myfileInfo As New FileInfo(FullPath)
            pSize = myfileInfo.Length
            SizeARJ = True
        Catch ex As Exception
            'Сообщение об ошибке
            MsgError("Ошибка при определении размера файла электронного сообщения: " + vbCrLf + _
                     FullPath + vbCrLf + _
                     ex.ToString, Me.Text)
            SizeARJ = False
        End Try
    End Function

    ''' <summary>
    ''' Validates the inputs in a fixed order and stops at the first failure: it beeps, shows a
    ''' message and focuses the field to correct. The formation date must not be later than
    ''' gBaseDate, must not be earlier than the fixed cutoff in the code, and must not be later than
    ''' the sending date; all comparisons go through FormatDateForEqual. Returns True only when
    ''' every check passes and the user has accepted any rows without a UKEP mark.
    ''' </summary>
    Private Function Check() As Boolean
        Check = False

        Dim i As Int32 = 0
        Dim iCountSelect As Int32 = 0
        Dim iCountSelectUKEP As Int32 = 0

        If gPathTemp.Trim.Length = 0 Then
            'Сообщение об ошибке
            Beep()
            MsgBox("Неверный путь к каталогу для временных файлов." + vbCrLf + vbCrLf + _
                   "Зайдите в пункт главного меню" + vbCrLf + _
                   "Файл -> Настройка - > Рабочие каталоги" + vbCrLf + _
                   "и укажите каталог для временных файлов" + vbCrLf + _
                   "(раздел ""3. Прочие каталоги для хранения и обработки информации"")." + vbCrLf, _
                   MsgBoxStyle.Information, Me.Text)
            Exit Function
        ElseIf Me.tbNUM_F.Text.Trim.Length = 0 Then
            'Сообщение об ошибке
            Beep()
            MsgBox("Отсутствует Порядковый номер файла за день.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbNUM_F.Focus()
            Exit Function
        ElseIf Convert.ToInt16(Me.tbNUM_F.Text) <= 0 Then
            'Сообщение об ошибке
            Beep()
            MsgBox("Укажите Порядковый номер файла за день > 0.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbNUM_F.Focus()
            Exit Function
        ElseIf Me.tbDATE_F.Text.Trim.Length = 0 Then
            'Сообщение об ошибке
            Beep()
            MsgBox("Отсутствует Дата формирования файла.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbDATE_F.Focus()
            Exit Function
        ElseIf FormatDateForEqual(Me.tbDATE_F.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
            'Сообщение об ошибке
            Beep()
            MsgBox("Дата формирования файла не должна превышать текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbDATE_F.Focus()
            Exit Function
        ElseIf FormatDateForEqual(Me.tbDATE_F.Text.Trim) < FormatDateForEqual("01.03.2018") Then
            'Сообщение об ошибке
            Beep()
            MsgBox("Дата формирования файла не должна быть ранее даты вступления в силу Инструкции Банка России № 181-И.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbDATE_F.Focus()
            Exit Function
        ElseIf Me.tbDATE_O.Text.Trim.Length = 0 Then
            'Сообщение об ошибке
            Beep()
            MsgBox("Отсутствует Дата отправления файла.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbDATE_O.Focus()
            Exit Function
        ElseIf FormatDateForEqual(Me.tbDATE_F.Text.Trim) > FormatDateForEqual(Me.tbDATE_O.Text.Trim) Then
            'Сообщение об ошибке
            Beep()
            MsgBox("Дата отправления файла не должна быть ранее даты формирования.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbDATE_O.Focus()
            Exit Function
        ElseIf cmbFIO.Text.Trim.Length = 0 Then
            'Сообщение об ошибке
            Beep()
            MsgBox("Отсутствует ФИО ответственного лица.", MsgBoxStyle.Exclamation, Me.Text)
            Me.cmbFIO.Focus()
            Exit Function
        ElseIf Me.tbDOLGNOST.Text.Trim.Length = 0 Then
            'Сообщение об ошибке
            Beep()
            MsgBox("Отсутствует Должность ответственного лица.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbDOLGNOST.Focus()
            Exit Function
        ElseIf Me.tbTELEFON.Text.Trim.Length = 0 Then
            'Сообщение об ошибке
            Beep()
            MsgBox("Отсутствует Контактный телефон ответственного лица.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbTELEFON.Focus()
            Exit Function
        ElseIf Me.tbFileName.Text.Trim.Length = 0 Then
            'Сообщение об ошибке
            Beep()
            MsgBox("Отсутствует Имя архивного файла.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbFileName.Focus()
            Exit Function
        ElseIf Me.TbFilePath.Text.Trim.Length = 0 Then
            'Сообщение об ошибке
            Beep()
            MsgBox("Отсутствует Путь к архивному файлу.", MsgBoxStyle.Exclamation, Me.Text)
            Me.BtnFolderBrowser.Focus()
            Exit Function
        ElseIf Not Directory.Exists(Me.TbFilePath.Text.Trim) Then
            'Сообщение об ошибке
            Beep()
            MsgBox("Указан не существующий путь к архивному файлу.", MsgBoxStyle.Exclamation, Me.Text)
            Me.TbFilePath.Focus()
            Exit Function
        ElseIf Me.chkNewDirectory.Checked = True AndAlso Me.tbNewDirectory.Text.Trim.Length = 0 Then
            'Сообщение об ошибке
            Beep()
            MsgBox("Не указано наименование нового каталога.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbNewDirectory.Focus()
            Exit Function
        ElseIf Me.TbFilePathToEM.Text.Trim.Length = 0 Then
            'Сообщение об ошибке
            Beep()
            MsgBox("Отсутствует Путь к каталогу с электронными сообщениями.", MsgBoxStyle.Exclamation, Me.Text)
            Me.BtnFolderBrowserEM.Focus()
            Exit Function
        ElseIf Not Directory.Exists(Me.TbFilePathToEM.Text.Trim) Then
            'Сообщение об ошибке
            Beep()
            MsgBox("Указан не существующий путь к каталогу с электронными сообщениями.", MsgBoxStyle.Exclamation, Me.Text)
            Me.BtnFolderBrowserEM.Focus()
            Exit Function
        End If

        ' Counts the ticked rows and, among them, those whose PR_UKEP mark is set. For
        ' split-archive parts the mark comes from CheckExistUKEP_ARJ, so every part counts as
        ' having a UKEP file when any UKEP file exists for its base name.
        iCountSelect = 0
        iCountSelectUKEP = 0
        For i = 0 To DSXml.Tables(0).Rows.Count - 1
            If DSXml.Tables(ts.MappingName.Trim().ToString).Rows(i)("SELECT_FLAG") = True Then
                iCountSelect = iCountSelect + 1
                If DSXml.Tables(0).Rows(i)("PR_UKEP").ToString.Trim.Length > 0 Then
                    iCountSelectUKEP = iCountSelectUKEP + 1
                End If
            End If
        Next

        If iCountSelect = 0 Then
            'Сообщение об ошибке
            Beep()
            MsgBox("В списке не выбрано ни одно ЭКВТ.", MsgBoxStyle.Exclamation, Me.Text)
            Me.GridDoc.Focus()
            Exit Function
        Else
            ' Example: 5 ticked rows of which 3 carry the mark give 3 < 5, so the user must
            ' confirm with OK. Cancel returns False and nothing is created.
            If iCountSelectUKEP < iCountSelect Then
                If MsgBox("Не все выбранные для архивации ЭКВТ подписаны УКЭП." + vbCrLf + vbCrLf + _
                          "Продолжить выполнение операции?" + vbCrLf, MsgBoxStyle.Question + MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Cancel Then
                    Exit Function
                End If
            End If
        End If

        Check = True
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Rebuilds DSXml from the files in strDirPath and restyles GridDoc. Only names that match the
    ''' ECVT pattern become rows. Small files are pre-ticked, and each row records whether a UKEP
    ''' file exists and which one to take along. The buttons are enabled according to whether any
    ''' rows were found, and audit users never get the make button. With a blank path the grid is
    ''' cleared and the buttons stay disabled.
    ''' </summary>
    Public Sub FillGrid_PS(ByVal strDirPath As String)
        Dim i As Int32
        Dim dirInfo As DirectoryInfo

        Dim myTable As DataTable = New DataTable("FILE_INFO")
        ' The old DataSet is disposed and replaced, so row indexes and references from the
        ' previous list are invalid after this call.
        Me.DSXml.Dispose()
        Me.DSXml = New DataSet()

        Me.LbCount.Text = ""
        GridDocCount = 0

        Me.btnSelectAll.Enabled = False
        Me.btnUnSelectAll.Enabled = False


        If strDirPath.Trim.Length > 0 Then

            'Добавляем новую колонку в таблицу
            Dim Column As DataColumn
            ' Column roles: SELECT_FLAG is the editable tick, N_PS and PR_UKEP are read-only
            ' display values, and FileNameUKEP holds the UKEP file that MakeFileARJ copies with
            ' the ECVT.
            Column = New DataColumn
            Column.DataType = System.Type.GetType("System.Boolean")
            Column.ColumnName = "SELECT_FLAG"
            Column.AutoIncrement = False
            Column.Caption = "SELECT_FLAG"
            Column.ReadOnly = False
            Column.Unique = False
            ' Add the Column to the DataColumnCollection.
            myTable.Columns.Add(Column)

            Column = New DataColumn
            Column.DataType = System.Type.GetType("System.String")
            Column.ColumnName = "N_PS"
            Column.AutoIncrement = False
            Column.Caption = "N_PS"
            Column.ReadOnly = True
            Column.Unique = False
            ' Add the Column to the DataColumnCollection.
            myTable.Columns.Add(Column)

            Column = New DataColumn
            Column.DataType = System.Type.GetType("System.String")
            Column.ColumnName = "FileName"
            Column.AutoIncrement = False
            Column.Caption = "FileName"
            Column.ReadOnly = False
            Column.Unique = False
            ' Add the Column to the DataColumnCollection.
            myTable.Columns.Add(Column)

            Column = New DataColumn
            Column.DataType = System.Type.GetType("System.DateTime")
            Column.ColumnName = "FileCreationTime"
            Column.AutoIncrement = False
            Column.Caption = "FileCreationTime"
            Column.ReadOnly = False
            Column.Unique = False
            ' Add the Column to the DataColumnCollection.
            myTable.Columns.Add(Column)

            Column = New DataColumn
            Column.DataType = System.Type.GetType("System.DateTime")
            Column.ColumnName = "FileLastWriteTime"
            Column.AutoIncrement = False
            Column.Caption = "FileLastWriteTime"
            Column.ReadOnly = False
            Column.Unique = False
            ' Add the Column to the DataColumnCollection.
            myTable.Columns.Add(Column)

            Column = New DataColumn
            Column.DataType = System.Type.GetType("System.Int64")
            Column.ColumnName = "FileLegth"
            Column.AutoIncrement = False
            Column.Caption = "FileLegth"
            Column.ReadOnly = False
            Column.Unique = False
            ' Add the Column to the DataColumnCollection.
            myTable.Columns.Add(Column)

            Column = New DataColumn
            Column.DataType = System.Type.GetType("System.String")
            Column.ColumnName = "ARJ_NAME"
            Column.AutoIncrement = False
            Column.Caption = ""
            Column.ReadOnly = False
            Column.Unique = False
            ' Add the Column to the DataColumnCollection.
            myTable.Columns.Add(Column)

            Column = New DataColumn
            Column.DataType = System.Type.GetType("System.String")
            Column.ColumnName = "PR_UKEP"
            Column.AutoIncrement = False
            Column.Caption = "PR_UKEP"
            Column.ReadOnly = True
            Column.Unique = False
            ' Add the Column to the DataColumnCollection.
            myTable.Columns.Add(Column)

            Column = New DataColumn
            Column.DataType = System.Type.GetType("System.String")
            Column.ColumnName = "FileNameUKEP"
            Column.AutoIncrement = False
            Column.Caption = "FileNameUKEP"
            Column.ReadOnly = False
            Column.Unique = False
            ' Add the Column to the DataColumnCollection.
            myTable.Columns.Add(Column)

            Me.DSXml.Tables.Add(myTable)

            dirInfo = New DirectoryInfo(strDirPath)
            Dim aFile As FileInfo
            Dim iCount As Int32 = -1

            Dim wrkstr As String = ""
            Dim row As DataRow

            For Each aFile In dirInfo.GetFiles()

                ' A file qualifies when its trimmed name is longer than 58 characters and starts
                ' with "DC" but not "DCEI" or "DCKR". It must also have 1, 2, 3, 4 or 9 at index
                ' 21, its only dot at index 55, and an extension other than the UKEP one. That
                ' means 55 characters, a dot and at least three more. The archives this form makes
                ' start with "DCEI", and UKEP files contain a second dot, so neither is listed.
                If aFile.Name.ToString.Trim.Length > 58 AndAlso (aFile.Name.ToString.Trim.Substring(0, 2) = "DC" And _
                                      (aFile.Name.ToString.Trim.Substring(21, 1) = "1" Or _
                                       aFile.Name.ToString.Trim.Substring(21, 1) = "2" Or _
                                       aFile.Name.ToString.Trim.Substring(21, 1) = "3" Or _
                                       aFile.Name.ToString.Trim.Substring(21, 1) = "4" Or _
                                       aFile.Name.ToString.Trim.Substring(21, 1) = "9") And _
                                       aFile.Name.ToString.Trim.Substring(0, 4) <> "DCEI" And _
                                       aFile.Name.ToString.Trim.Substring(0, 4) <> "DCKR" And _
                                       aFile.Extension.ToUpper <> "." + gExpUKEP.ToUpper And _
                                       aFile.Name.IndexOf(".") = 55 And _
                                       aFile.Name.IndexOf(".") = aFile.Name.LastIndexOf(".")) Then


                    iCount = iCount + 1
                    row = myTable.NewRow()

                    ' Files of at most 5 242 880 bytes start ticked. Larger files start unticked,
                    ' and GridDoc_Click offers to split them instead of ticking them.
                    If aFile.Length <= 5242880 Then
                        row("SELECT_FLAG") = True
                    Else
                        row("SELECT_FLAG") = False
                    End If

                    ' N_PS is assembled from fixed positions in the name: characters 2–9, 11–14,
                    ' 16–19, 21 and 23, joined with "/". A name "DC" + "AAAAAAAA" + separator +
                    ' "BBBB" + separator + "CCCC" + separator + "1" + separator + "D" gives
                    ' "AAAAAAAA/BBBB/CCCC/1/D". AddDetailsArchive builds the same value for its
                    ' database lookup.
                    wrkstr = aFile.Name.ToString.Trim.Substring(2, 8) + "/" + _
                             aFile.Name.ToString.Trim.Substring(11, 4) + "/" + _
                             aFile.Name.ToString.Trim.Substring(16, 4) + "/" + _
                             aFile.Name.ToString.Trim.Substring(21, 1) + "/" + _
                             aFile.Name.ToString.Trim.Substring(23, 1)

                    row("N_PS") = wrkstr
                    row("FileName") = aFile.Name.ToString.Trim

                    ' The creation time is used only when its year is at least the fixed year in
                    ' the code; otherwise the last write time is shown in its place.
                    If Year(aFile.CreationTime) >= 2011 Then
                        row("FileCreationTime") = aFile.CreationTime
                    Else
                        row("FileCreationTime") = aFile.LastWriteTime
                    End If

                    row("FileLastWriteTime") = aFile.LastWriteTime
                    row("FileLegth") = aFile.Length

                    Dim FileNameUKEP As String = ""

                    ' A file whose extension starts with ".A", in either case, is treated as a
                    ' part of a split archive and checked with CheckExistUKEP_ARJ; any other file
                    ' is checked with CheckExistUKEP. Both set the mark and FileNameUKEP from the
                    ' same call, but for a part the mark can be set while FileNameUKEP stays
                    ' empty.
                    If aFile.Name.Substring(aFile.Name.IndexOf("."), 2).ToUpper = ".A" Then
                        row("PR_UKEP") = IIf(CheckExistUKEP_ARJ(dirInfo, aFile, FileNameUKEP), "*", "")
                    Else
                        row("PR_UKEP") = IIf(CheckExistUKEP(dirInfo, aFile, FileNameUKEP), "*", "")
                    End If

                    row("FileNameUKEP") = FileNameUKEP

                    myTable.Rows.Add(row)
                End If

            Next

            Me.GridDoc.TableStyles.Clear()

            ' The table is bound before the style is rebuilt, and the style is attached at the
            ' end. Only columns that receive a column style are shown, so ARJ_NAME and
            ' FileNameUKEP stay hidden.
            Me.GridDoc.DataSource = Me.DSXml.Tables(0)
            tsColumnsCount = 0
            ts.GridColumnStyles.Clear()
            ts.AllowSorting = False
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True
            ts.MappingName = "FILE_INFO"
            ts.RowHeadersVisible = True
            ts.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = Color.LightGray

            ts.BackColor = Color.WhiteSmoke

            'Высота строки таблицы
            ts.PreferredRowHeight = 19

            GridDocCount = Me.DSXml.Tables(0).Rows.Count
            ' LbCount shows the current row, counted from 1, over the row count, or "0 / 0" for an
            ' empty list. GridDoc_CurrentCellChanged keeps it up to date.
            Me.LbCount.Text = IIf(GridDocCount = 0, "0", (Me.GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString

            ' Loop through each column in Table and add to the 
            ' DataGrid by adding it to the styles GridColumnsStyles
            For i = 0 To Me.DSXml.Tables(0).Columns.Count - 1
                ' A text style and a bool style are created for every table column, but only the
                ' one that matches the column name is added to ts. SELECT_FLAG is the first column
                ' and so grid column 0, which GridDoc_Click and the select buttons depend on.
                Dim strTextBoxColumn As New DataGridTextBoxColumn
                Dim strBoolColumn As New DataGridBoolColumn
                strTextBoxColumn.ReadOnly = True
                strTextBoxColumn.NullText = ""
                strTextBoxColumn.Alignment = HorizontalAlignment.Left
                strBoolColumn.ReadOnly = False
                strBoolColumn.NullText = ""
                strBoolColumn.Alignment = HorizontalAlignment.Center
                strBoolColumn.AllowNull = False

                Select Case Me.DSXml.Tables(0).Columns(i).ColumnName.Trim()
                    Case "SELECT_FLAG"
                        With strBoolColumn
                            .HeaderText = "Включить" + vbCrLf + "в архивный" + vbCrLf + "файл"
                            .MappingName = "SELECT_FLAG"
                            .Width = 80
                            ts.GridColumnStyles.Add(strBoolColumn)
                            tsColumnsCount += 1
                        End With
                    Case "N_PS"
                        With strTextBoxColumn
                            .HeaderText = "Номер" + vbCrLf + "УК"
                            .MappingName = "N_PS"
                            .Width = 140
                            .Alignment = HorizontalAlignment.Left
                            ts.GridColumnStyles.Add(strTextBoxColumn)
                            tsColumnsCount += 1
                        End With
                    Case "FileName"
                        With strTextBoxColumn
                            .HeaderText = "Имя" + vbCrLf + "файла" + vbCrLf + "ЭКВТ"
                            .MappingName = "FileName"
                            .Width = 370
                            .Alignment = HorizontalAlignment.Left
                            ts.GridColumnStyles.Add(strTextBoxColumn)
                            tsColumnsCount += 1
                        End With
                    Case "FileCreationTime"
                        With strTextBoxColumn
                            .HeaderText = "Дата и время" + vbCrLf + "создания" + vbCrLf + "файла ЭКВТ"
                            .MappingName = "FileCreationTime"
                            .Width = 120
                            .Alignment = HorizontalAlignment.Center
                            .Format = "dd.MM.yyyy HH:mm:ss"
                            ts.GridColumnStyles.Add(strTextBoxColumn)
                            tsColumnsCount += 1
                        End With
                    Case "FileLastWriteTime"
                        With strTextBoxColumn
                            .HeaderText = "Дата и время" + vbCrLf + "изменения" + vbCrLf + "файла ЭКВТ"
                            .MappingName = "FileLastWriteTime"
                            .Width = 120
                            .Alignment = HorizontalAlignment.Center
                            .Format = "dd.MM.yyyy HH:mm:ss"
                            ts.GridColumnStyles.Add(strTextBoxColumn)
                            tsColumnsCount += 1
                        End With
                    Case "FileLegth"
                        With strTextBoxColumn
                            .HeaderText = "Размер" + vbCrLf + "файла" + vbCrLf + "ЭКВТ"
                            .MappingName = "FileLegth"
                            .Width = 70
                            .Alignment = HorizontalAlignment.Right
                            .Format = "N0"
                            ts.GridColumnStyles.Add(strTextBoxColumn)
                            tsColumnsCount += 1
                        End With
                    Case "PR_UKEP"
                        With strTextBoxColumn
                            .HeaderText = "Признак" + vbCrLf + "наличия" + vbCrLf + "УКЭП"
                            .MappingName = "PR_UKEP"
                            .Width = 80
                            .Alignment = HorizontalAlignment.Center
                            ts.GridColumnStyles.Add(strTextBoxColumn)
                            tsColumnsCount += 1
                        End With
                End Select
            Next

            'Заполнение таблицы
            Me.GridDoc.TableStyles.Clear()
            ' Clearing the styles and adding ts again makes the grid apply the rebuilt column
            ' styles.
            Me.GridDoc.TableStyles.Add(ts)
            Me.GridDoc.Refresh()
        Else
            GridDocCount = 0
            Me.GridDoc.DataSource = Nothing
            Exit Sub
        End If


        ' With no qualifying files, the select and make buttons are disabled, so btnMakeFile_Click
        ' cannot run on an empty list.
        If Me.DSXml.Tables(0).Rows.Count > 0 Then
            Me.btnSelectAll.Enabled = True
            Me.btnUnSelectAll.Enabled = True
            Me.btnMakeFile.Enabled = True
        Else
            Me.btnSelectAll.Enabled = False
            Me.btnUnSelectAll.Enabled = False
            Me.btnMakeFile.Enabled = False
        End If


        ' Работники АУ не могут подписывать и отправлять файлы
        If Current.User.IsAUDIT Then
            Me.btnMakeFile.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Scans every file in the folder for a UKEP file that belongs to aFileES and returns the first
    ''' match through FileUKEP. A match has the same part before the first dot, a different
    ''' remainder from the first dot on, the UKEP extension as its last extension (any case), and
    ''' ".pdf.", ".tif." or ".tiff." inside the name in all-lower or all-upper case. Example: for
    ''' "&lt;base&gt;.pdf", "&lt;base&gt;.pdf.&lt;UKEP ext&gt;" matches but
    ''' "&lt;base&gt;.Pdf.&lt;UKEP ext&gt;" does not. Returns False and leaves FileUKEP unchanged
    ''' when nothing matches.
    ''' </summary>
    Private Function CheckExistUKEP(ByVal arrFiles As DirectoryInfo, ByVal aFileES As FileInfo, ByRef FileUKEP As String) As Boolean
        Dim myFileInfo As FileInfo
        For Each myFileInfo In arrFiles.GetFiles
            ' Names without a dot are skipped, because Remove with an IndexOf result of -1 would
            ' throw.
            If myFileInfo.Name.IndexOf(".") < 0 Then
                Continue For
            End If
            If myFileInfo.Name.Remove(myFileInfo.Name.IndexOf("."), _
                                      (myFileInfo.Name.Length - myFileInfo.Name.IndexOf("."))) = _
                aFileES.Name.Remove(aFileES.Name.IndexOf("."), _
                                    (aFileES.Name.Length - aFileES.Name.IndexOf("."))) And _
               myFileInfo.Name.Remove(0, myFileInfo.Name.IndexOf(".")) <> aFileES.Extension And _
               myFileInfo.Name.Remove(0, myFileInfo.Name.LastIndexOf(".")).ToUpper = "." + gExpUKEP.ToUpper And _
               (myFileInfo.Name.IndexOf(".pdf.") > 0 Or _
                myFileInfo.Name.IndexOf(".PDF.") > 0 Or _
                myFileInfo.Name.IndexOf(".tif.") > 0 Or _
                myFileInfo.Name.IndexOf(".TIF.") > 0 Or _
                myFileInfo.Name.IndexOf(".tiff.") > 0 Or _
                myFileInfo.Name.IndexOf(".TIFF.") > 0) Then
                FileUKEP = myFileInfo.Name
                CheckExistUKEP = True
                Exit Function
            End If
        Next
        CheckExistUKEP = False
    End Function

    ''' <summary>
    ''' Applies the same name test as the FillGrid_PS filter, without its length guard, to decide
    ''' whether a name from an archive listing is an ECVT that needs a detail row. UKEP names fail
    ''' the test because they contain a second dot.
    ''' </summary>
    Private Function IsFileEC(ByVal myFileInfo As FileInfo) As Boolean

        IsFileEC = False
        If myFileInfo.Name.Substring(0, 2) = "DC" And _
                                      (myFileInfo.Name.Substring(21, 1) = "1" Or _
                                       myFileInfo.Name.Substring(21, 1) = "2" Or _
                                       myFileInfo.Name.Substring(21, 1) = "3" Or _
                                       myFileInfo.Name.Substring(21, 1) = "4" Or _
                                       myFileInfo.Name.Substring(21, 1) = "9") And _
                                       myFileInfo.Name.Substring(0, 4) <> "DCEI" And _
                                       myFileInfo.Name.Substring(0, 4) <> "DCKR" And _
                                       myFileInfo.Extension.ToUpper <> "." + gExpUKEP.ToUpper And _
                                      myFileInfo.Name.IndexOf(".") = 55 And _
                                      myFileInfo.Name.IndexOf(".") = myFileInfo.Name.LastIndexOf(".") Then
            IsFileEC = True
        End If
    End Function

    ''' <summary>
    ''' Handles rows that are parts of a split archive. It finds the highest part number among files
    ''' that share the base name, and returns True when any UKEP file exists for that base name.
    ''' FileUKEP is set only when the row itself is the highest part, or when no numbered part was
    ''' found, so the UKEP file travels only with the last part.
    ''' </summary>
    Public Function CheckExistUKEP_ARJ(ByVal arrFiles As DirectoryInfo, ByVal aFileES As FileInfo, ByRef FileUKEP As String) As Boolean
        Dim myFileInfoUKEP As FileInfo
        Dim myFileInfoArc As FileInfo
        Dim iCountPart As Int32 = 0
        Dim strNameArc As String = ""
        ' The "<base>.*" mask returns every file that shares the name before the first dot; files
        ' ending in ".arj" are skipped.
        For Each myFileInfoArc In arrFiles.GetFiles(aFileES.Name.Remove(aFileES.Name.IndexOf("."), (aFileES.Name.Length - aFileES.Name.IndexOf("."))) + ".*")
            If myFileInfoArc.Name.Remove(0, myFileInfoArc.Name.LastIndexOf(".")).ToUpper <> ".ARJ" Then
                Try
                    ' The part number is whatever follows the first dot plus one more character:
                    ' ".a03" leaves "03", which gives 3. When the rest is not a number, as in
                    ' "<base>.pdf.<UKEP ext>", CInt throws and the empty Catch skips that file.
                    If CInt(myFileInfoArc.Name.Remove(0, myFileInfoArc.Name.IndexOf(".") + 2)) > iCountPart Then
                        iCountPart = CInt(myFileInfoArc.Name.Remove(0, myFileInfoArc.Name.IndexOf(".") + 2))
                    End If
                Catch ex As Exception
                End Try

            End If
        Next
        If iCountPart > 0 Then
            ' With parts .a01, .a02 and .a03, iCountPart is 3 and the last part's name is
            ' "<base>.a03".
            strNameArc = aFileES.Name.Remove(aFileES.Name.IndexOf("."), (aFileES.Name.Length - aFileES.Name.IndexOf("."))) + ".a" + iCountPart.ToString.PadLeft(2, "0"c)
        Else
            strNameArc = aFileES.Name
        End If
        Dim bexistUKEP As Boolean = False

        ' The "<base>.*.*" mask returns only names with at least two dots after the base, which is
        ' the shape of a UKEP file name.
        For Each myFileInfoUKEP In arrFiles.GetFiles(aFileES.Name.Remove(aFileES.Name.IndexOf("."), (aFileES.Name.Length - aFileES.Name.IndexOf("."))) + ".*.*")

            If (myFileInfoUKEP.Name.Remove(0, myFileInfoUKEP.Name.LastIndexOf(".")).ToUpper = "." + gExpUKEP.ToUpper) And _
             (myFileInfoUKEP.Name.IndexOf(".pdf.") > 0 Or myFileInfoUKEP.Name.IndexOf(".PDF.") > 0 Or _
              myFileInfoUKEP.Name.IndexOf(".tif.") > 0 Or myFileInfoUKEP.Name.IndexOf(".TIF.") > 0 Or _
              myFileInfoUKEP.Name.IndexOf(".tiff.") > 0 Or myFileInfoUKEP.Name.IndexOf(".TIFF.") > 0) Then
                bexistUKEP = True
            End If

            ' The name comparison ignores case. For rows "<base>.a01" and "<base>.a02", while the
            ' highest part is ".a03", FileUKEP stays empty, so MakeFileARJ copies the UKEP file
            ' only with ".a03". If several UKEP files match, the last in GetFiles order wins here,
            ' whereas CheckExistUKEP keeps the first.
            If strNameArc.ToUpper = aFileES.Name.ToUpper And _
               myFileInfoUKEP.Name.Remove(0, myFileInfoUKEP.Name.LastIndexOf(".")).ToUpper = "." + gExpUKEP.ToUpper And _
             (myFileInfoUKEP.Name.IndexOf(".pdf.") > 0 Or myFileInfoUKEP.Name.IndexOf(".PDF.") > 0 Or _
              myFileInfoUKEP.Name.IndexOf(".tif.") > 0 Or myFileInfoUKEP.Name.IndexOf(".TIF.") > 0 Or _
              myFileInfoUKEP.Name.IndexOf(".tiff.") > 0 Or myFileInfoUKEP.Name.IndexOf(".TIFF.") > 0) Then
                FileUKEP = myFileInfoUKEP.Name
            End If
        Next

        If bexistUKEP Then
            CheckExistUKEP_ARJ = True
        Else
            CheckExistUKEP_ARJ = False
        End If

    End Function

    ' ==============Проверка для выбора строки с UserControl =================== 
    ' ===                                                                    === 
    ' ===                               (14)                                 === 
    ' ===========================================================================
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        ' Recomputes the "current / total" counter each time the grid's current cell moves.
        Me.LbCount.Text = IIf(GridDocCount = 0, "0", (Me.GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
    End Sub

    ''' <summary>
    ''' A click in column 0 of a data row toggles SELECT_FLAG, but only for files whose size on disk
    ''' at click time is at most 5 242 880 bytes. For a larger file the user is offered a split
    ''' through DivFile; on success the grid is reloaded and shows the archive parts instead of the
    ''' large file. Declining, a failed split or a failed size lookup leaves the row unchanged.
    ''' </summary>
    Private Sub GridDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.Click
        ' Delcare a new DataGrid Hit Test Info class
        Dim myHitTestInfo As DataGrid.HitTestInfo
        ' Get the current position of the click
        Dim myClientPoint As Point = GridDoc.PointToClient(System.Windows.Forms.Control.MousePosition)
        ' Perform the hit test
        myHitTestInfo = GridDoc.HitTest(myClientPoint)

        ' if the test is positive and column is SELECT_FLAG (0) Then 
        If myHitTestInfo.Row >= 0 And myHitTestInfo.Column = 0 Then
            Dim pSize As Long = 0

            If SizeARJ(Me.TbFilePathToEM.Text.Trim + "\" + DSXml.Tables(0).Rows(myHitTestInfo.Row)("FileName").ToString.Trim, pSize) = True Then
                If pSize > 5242880 Then
                    If Message.Question("Объём данного файла превышает 5 Мбайт." + vbCrLf + _
                                        "По данному файлу необходимо предварительно сформировать многотомный архивный файл." + vbCrLf + vbCrLf + _
                                        "Cформировать многотомный архивный файл?", Me.Text, True) = DialogResult.Yes Then
                        Dim sNameFileArj As String = ""
                        ' The first argument is the full path and the second the bare name;
                        ' DivFile builds its own paths from TbFilePathToEM and the name.
                        If DivFile(Me.TbFilePathToEM.Text.Trim + "\" + DSXml.Tables(0).Rows(myHitTestInfo.Row)("FileName").ToString.Trim, DSXml.Tables(0).Rows(myHitTestInfo.Row)("FileName").ToString.Trim, sNameFileArj) Then
                            'Сообщение об формировании архивного файла
                            MsgBox("Многотомный архивный файл " + sNameFileArj + " сформирован.", MsgBoxStyle.OkOnly, Me.Text)
                            FillGrid_PS(Me.TbFilePathToEM.Text)
                            Exit Sub
                        End If

                    End If
                Else
                    ' Toggle the value of the SELECT_FLAG field
                    Me.GridDoc.Item(myHitTestInfo.Row, 0) = Not CBool(Me.GridDoc.Item(myHitTestInfo.Row, 0))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Inserts the journal header for one archive through U4512_ECVT and returns the new FILE_ID
    ''' through intFILE_ID. NUM_F is read back from the archive name, so it is the part number
    ''' rather than the number typed in tbNUM_F. Codes 10 and 20, any other non-zero code, and
    ''' exceptions all show an error, set strMsgError for the protocol and return False with
    ''' intFILE_ID left at 0.
    ''' </summary>
    Private Function AddHeadArchive(ByVal sFullPathToARJ As String, ByVal sNameFileArc As String, ByRef intFILE_ID As Int32, ByRef strMsgError As String) As Boolean
        Dim DS As New DataSet

        AddHeadArchive = False

        intFILE_ID = 0
        strMsgError = ""

        Try
            Dim sCMD As String
            ' NUM_F comes from characters 24–26 of a name made by MakeARJFileName: "DCEI_", four
            ' characters, "_", four characters, "_", eight date digits and "_" put the three-digit
            ' number at index 24, so "..._008.arj" gives 8. Text values are passed as parameters,
            ' while the numbers and formatted dates are concatenated into the command.
            sCMD = "EXECUTE U4512_ECVT_INSERT @BANK_ID	    = " + Current.Bank.ID.ToString + _
                                          ", @NUM_F        = " + CInt(sNameFileArc.Substring(24, 3)).ToString + _
                                          ", @DATE_F       = " + FormatDateForSQL(Me.tbDATE_F.Text.Trim).ToString + _
                                          ",  @DATE_O       = " + FormatDateForSQL(Me.tbDATE_O.Text.Trim).ToString + _
                                          ",  @NAM_BANK     = @pNAM_BANK" + _
                                          ",  @REGN         = @pREGN" + _
                                          ",  @FILB         = @pFILB" + _
                                          ",  @FIO          = @pFIO" + _
                                          ",  @DOLGNOST	    = @pDOLGNOST" + _
                                          ",  @TELEFON	    = @pTELEFON" + _
                                          ",  @VERSPO	    = @pVERSPO" + _
                                          ", @ARJFILENAME  = @pARJFILENAME" + _
                                          ",  @ARJFILEPATH  = @pARJFILEPATH" + _
                                          ",  @UID	        = " + Current.User.UID.ToString + _
                                          ",  @FILE_ID	    = 0, " + _
                                          " @RC           = 0"

            Dim DACommand As New SqlDataAdapter(sCMD, gConString)
            DACommand.SelectCommand.CommandTimeout = gCommandTimeout
            DACommand.SelectCommand.Parameters.AddWithValue("@pNAM_BANK", gBankName.Trim)
            ' REGN is the first four characters of gBankRegNumber and FILB the four characters
            ' from index 5, the same pieces that SetARJFileName and MakeARJFileName put into the
            ' archive name.
            DACommand.SelectCommand.Parameters.AddWithValue("@pREGN", gBankRegNumber.Substring(0, 4))
            DACommand.SelectCommand.Parameters.AddWithValue("@pFILB", gBankRegNumber.Substring(5, 4))
            DACommand.SelectCommand.Parameters.AddWithValue("@pFIO", Me.cmbFIO.Text.Trim)
            DACommand.SelectCommand.Parameters.AddWithValue("@pDOLGNOST", Me.tbDOLGNOST.Text.Trim)
            DACommand.SelectCommand.Parameters.AddWithValue("@pTELEFON", Me.tbTELEFON.Text.Trim)
            DACommand.SelectCommand.Parameters.AddWithValue("@pVERSPO", Current.ProductName)
            DACommand.SelectCommand.Parameters.AddWithValue("@pARJFILENAME", sNameFileArc)
            DACommand.SelectCommand.Parameters.AddWithValue("@pARJFILEPATH", sFullPathToARJ)
            DS.Clear()
            DACommand.Fill(DS)

            ' The outcome comes from the RC column in the first row of the first result table;
            ' only code 0 reads FILE_ID.
            Dim RC As Int32 = DS.Tables(0).Rows(0)("RC")
            Select Case RC
                Case 10
                    strMsgError = "Ошибка при добавлении в таблицу U4512_ECVT информации об архивном файле " + sNameFileArc + "." + vbCrLf + _
                                  "Внимание !" + vbCrLf + _
                                  "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов."
                    MsgError(strMsgError, Me.Text)
                    Exit Function
                Case 20
                    strMsgError = "Ошибка при удалении записей из таблицы U4512_ECVT и таблицы U4512_ECVT_DETAILS" + _
                                  " при обработке архивного файла " + sNameFileArc + "." + vbCrLf + _
                                  "Внимание !" + vbCrLf + _
                                  "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов."
                    MsgError(strMsgError, Me.Text)
                    Exit Function
                Case 0
                    intFILE_ID = Convert.ToInt32(DS.Tables(0).Rows(0)("FILE_ID"))
                Case Else
                    strMsgError = "Необработанный код возврата : " + RC.ToString + vbCrLf + _
                                  "Ошибка при добавлении в таблицу U4512_ECVT информации об архивном файле " + sNameFileArc + "." + vbCrLf + _
                                  "Внимание !" + vbCrLf + _
                                  "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов."
                    MsgError(strMsgError, Me.Text)
                    Exit Function
            End Select

        Catch ex As Exception
            strMsgError = "Ошибка при добавлении в таблицу U4512_ECVT информации об архивном файле " + sNameFileArc + "." + vbCrLf + _
                          "Внимание !" + vbCrLf + _
                          "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов." + vbCrLf + _
                          ex.Message
            MsgError(strMsgError, Me.Text)
            Exit Function
        Finally
            gConString.Close()
        End Try

        AddHeadArchive = True

    End Function

    ''' <summary>
    ''' When characters 55–56 of the trimmed name are ".a" in either case, returns the 55-character
    ''' base followed by ".arj"; otherwise the name is returned unchanged. Example:
    ''' "&lt;base&gt;.a02" becomes "&lt;base&gt;.arj", while "&lt;base&gt;.pdf" comes back as given.
    ''' </summary>
    Public Function EditExt(ByVal FileName As String) As String
        If FileName.Trim.Substring(55, 2).ToUpper = ".a".ToUpper Then
            EditExt = FileName.Trim.Substring(0, 55) + ".arj"
        Else
            EditExt = FileName
        End If
    End Function

    ''' <summary>
    ''' Writes one U4512_ECVT_DETAILS row for an ECVT in archive intFILE_ID. It reads the record for
    ''' the name's N_PS with Read_PS_BY_N_PS, then the GF_FILES ID with
    ''' Read_GRAFIC_FILES_by_EC4512U, then inserts the size, dates, change number and name. Every
    ''' failure deletes the header through DeleteNUM_F, shows the error, sets strMsgError and
    ''' returns False; MakeFileARJ then adds no more detail rows for that archive.
    ''' </summary>
    Private Function AddDetailsArchive(ByVal sNameFileArc As String, ByVal myFileInfo As FileInfo, ByVal intFILE_ID As Int32, ByRef strMsgError As String) As Boolean
        Dim DS As New DataSet
        Dim DS_PS As New DataSet

        AddDetailsArchive = False

        strMsgError = ""

        Dim RC As Int32

        'Заполняем номер платёжного сообщения
        Dim sN_PC As String

        ' Считывание информации о платежном сообщении по номеру УК 
        DS_PS.Clear()

        ' Uses the same fixed-position layout as the N_PS column in FillGrid_PS, so the value
        ' matches what the grid showed for the file.
        sN_PC = myFileInfo.Name.Substring(2, 8) + "/" + _
                myFileInfo.Name.Substring(11, 4) + "/" + _
                myFileInfo.Name.Substring(16, 4) + "/" + _
                myFileInfo.Name.Substring(21, 1) + "/" + _
                myFileInfo.Name.Substring(23, 1)

        If Not Read_PS_BY_N_PS(sN_PC, DS_PS) Then
            DeleteNUM_F(intFILE_ID)

            'Сообщение об ошибке

            strMsgError = "Ошибка при считывании информации УК " + sN_PC + vbCrLf + _
                          "при обработке архивного файла " + sNameFileArc + "." + vbCrLf + _
                          "Внимание !" + vbCrLf + _
                          "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов."
            MsgError(strMsgError, Me.Text)
            Exit Function
        End If

        'Сохраняем в базе данных информацию о формируемом файле
        Dim lngGF_FILES_ID As Long

        'Определение ID электронной копии в модуле ВК
        lngGF_FILES_ID = Read_GRAFIC_FILES_by_EC4512U(DS_PS.Tables(0).Rows(0)("RESIDENT_ID").ToString, DS_PS.Tables(0).Rows(0)("PS_ID").ToString, EditExt(myFileInfo.Name))
        ' A non-positive ID means no matching record was found. The lookup goes through EditExt,
        ' so a split-archive part is looked up under its ".arj" name.
        If lngGF_FILES_ID <= 0 Then
            strMsgError = "Не удалось найти информацию об электронной копии документа в базе данных" + _
                          " валютного контроля," + vbCrLf + _
                          "по которой было сформировано ЭКВТ c именем файла: " + vbCrLf + _
                          EditExt(myFileInfo.Name) + vbCrLf + _
                          "Внимание !" + vbCrLf + _
                          "Информация по архивному файлу " + sNameFileArc + _
                          " и всем ЭКВТ, включённым в архив, " + _
                          "будет отсутствовать в Журнале регистрации архивных файлов."

            MsgError(strMsgError + vbCrLf + vbCrLf + _
              "Возможны несколько причин возникновения данной ситуации: " + vbCrLf + _
              " 1. Файл ЭКВТ был создан не с помощью АСВКБ." + vbCrLf + _
              " 2. Файл ЭКВТ был создан с помощью АСВКБ, но имя файла ЭКВТ было изменено после создания." + vbCrLf + _
              " 3. Из файла ЭКВТ был сформирован многотомный архивный файл," + _
              " хотя размер электронного сообщения не превышал 5 242 880 байт (5 МБ)." + vbCrLf + _
              " 4. Электронная копия документа была удалена из базы данных валютного контроля, уже после формирования по ней ЭКВТ.", _
              Me.Text)
            DeleteNUM_F(intFILE_ID)
            Exit Function
        End If

        Try
            Dim sCMD As String
            ' CHANGES_NUMBER is read from characters 35–38 of the name. D_EC takes the last write
            ' time instead of the creation time when the creation year is not above the fixed year
            ' in the code. RESIDENT_ID and PS_ID come from the first row returned by
            ' Read_PS_BY_N_PS.
            sCMD = "EXECUTE U4512_ECVT_DETAILS_INSERT @BANK_ID	       = " + gBANK_ID.ToString + _
                                                  ", @FILE_ID         = " + intFILE_ID.ToString + _
                                                  ", @RESIDENT_ID     = " + DS_PS.Tables(0).Rows(0)("RESIDENT_ID").ToString + _
                                                  ",  @PS_ID           = " + DS_PS.Tables(0).Rows(0)("PS_ID").ToString + _
                                                  ",  @GF_FILES_ID     = " + lngGF_FILES_ID.ToString + _
                                                  ",  @N_PC            = @pN_PC" + _
                                                  ",  @CHANGES_NUMBER  = " + CInt(myFileInfo.Name.Substring(35, 4)).ToString + _
                                                  ",  @D_EC            = " + FormatDateForSQL3(Format(IIf(myFileInfo.CreationTime.Year <= 2011, myFileInfo.LastWriteTime, myFileInfo.CreationTime), "dd.MM.yyyy HH:mm:ss")) + _
                                                  ",  @D_EC_LAST_WRITE = " + FormatDateForSQL3(Format(myFileInfo.LastWriteTime, "dd.MM.yyyy HH:mm:ss")) + _
                                                  ",  @SIZE_EC         = " + myFileInfo.Length.ToString + _
                                                  ",  @ND              = @pND" + _
                                                  ",  @RC              = 0"

            Dim DACommand As New SqlDataAdapter(sCMD, gConString)
            DACommand.SelectCommand.CommandTimeout = gCommandTimeout
            DACommand.SelectCommand.Parameters.AddWithValue("@pN_PC", sN_PC)
            DACommand.SelectCommand.Parameters.AddWithValue("@pND", myFileInfo.Name)
            DS.Clear()
            DACommand.Fill(DS)

            ' RC 0 means success. Code 10 and any other non-zero code differ only in the message
            ' text; both delete the header.
            RC = DS.Tables(0).Rows(0)("RC")
            If RC <> 0 Then
                If RC = 10 Then
                    strMsgError = "Ошибка при добавлении в таблицу U4512_ECVT_DETAILS информации об ЭКВТ " + vbCrLf + _
                                   myFileInfo.Name + vbCrLf + _
                                   "входящим в архивный файл " + vbCrLf + _
                                   sNameFileArc + "." + vbCrLf + _
                                  "Внимание !" + vbCrLf + _
                                  "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов."
                    DeleteNUM_F(intFILE_ID)
                    'Сообщение об ошибке
                    MsgError(strMsgError, Me.Text)
                    Exit Function
                Else
                    strMsgError = "Необработанный код возврата : " + RC.ToString + vbCrLf + _
                                  "Ошибка при добавлении в таблицу U4512_ECVT_DETAILS информации об ЭКВТ " + vbCrLf + _
                                   myFileInfo.Name + vbCrLf + _
                                   "входящим в архивный файл " + vbCrLf + _
                                   sNameFileArc + "." + vbCrLf + _
                                  "Внимание !" + vbCrLf + _
                                  "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов."
                    DeleteNUM_F(intFILE_ID)
                    'Сообщение об ошибке
                    MsgError(strMsgError, Me.Text)
                    Exit Function
                End If
            End If

        Catch ex As Exception
            strMsgError = "Ошибка при добавлении в таблицу U4512_ECVT_DETAILS информации об ЭКВТ " + vbCrLf + _
                                   myFileInfo.Name + vbCrLf + _
                                   "входящим в архивный файл " + vbCrLf + _
                                   sNameFileArc + "." + vbCrLf + _
                                  "Внимание !" + vbCrLf + _
                                  "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов." + vbCrLf + _
                              ex.Message
            DeleteNUM_F(intFILE_ID)
            'Сообщение об ошибке
            MsgError(strMsgError, Me.Text)
            Exit Function
        Finally
            gConString.Close()
        End Try

        AddDetailsArchive = True

    End Function


    ''' <summary>
    ''' Shows the base archive name in tbFileName: "DCEI_", two four-character pieces of
    ''' gBankRegNumber, the date as yyyyMMdd, and the number padded to three digits, so "7" gives
    ''' "_007.arj". Placeholders remain while the number is blank or the date text is not 10
    ''' characters long. Check only requires tbFileName to be non-empty; the actual names come from
    ''' MakeARJFileName.
    ''' </summary>
    Private Sub SetARJFileName()
        Dim strNUM_ As String = "ххх"
        Dim strDATE_F As String = "YYYYMMDD"

        If Me.tbNUM_F.Text.Trim.Length > 0 Then
            strNUM_ = Me.tbNUM_F.Text.Trim.PadLeft(3, "0"c)
        End If

        If Me.tbDATE_F.Text.Trim.Length = 10 Then
            ' Rearranges dd.MM.yyyy by position into yyyyMMdd, taking characters 6–9, then 3–4,
            ' then 0–1.
            strDATE_F = Me.tbDATE_F.Text.Substring(6, 4) + Me.tbDATE_F.Text.Substring(3, 2) + Me.tbDATE_F.Text.Substring(0, 2)
        End If

        Me.tbFileName.Text = "DCEI_" + gBankRegNumber.Substring(0, 4) + "_" + gBankRegNumber.Substring(5, 4) + "_" + strDATE_F + "_" + strNUM_ + ".arj"
    End Sub

    ''' <summary>
    ''' Uses the same layout as SetARJFileName but takes the given part number and has no
    ''' placeholders, so tbDATE_F must hold a full dd.MM.yyyy date. Part 12 gives "..._012.arj".
    ''' </summary>
    Private Function MakeARJFileName(ByVal intPartCur As Int32) As String
        Dim strNameARJ As String = "DCEI_" + gBankRegNumber.Substring(0, 4) + "_" + gBankRegNumber.Substring(5, 4) + "_" + Me.tbDATE_F.Text.Substring(6, 4) + _
                                                                    Me.tbDATE_F.Text.Substring(3, 2) + Me.tbDATE_F.Text.Substring(0, 2) + "_" + intPartCur.ToString.Trim.PadLeft(3, "0"c) + _
                                                                    ".arj"

        MakeARJFileName = strNameARJ
    End Function

    ''' <summary>
    ''' Locks all input groups and action buttons for the duration of a run; SetFormEnabled below
    ''' sets the same controls back.
    ''' </summary>
    Private Sub SetFormDisabled()
        Me.GbFile.Enabled = False
        Me.GbContent.Enabled = False
        Me.GbOtv.Enabled = False
        Me.btnMakeFile.Enabled = False
        Me.btnJournal.Enabled = False
        Me.btnClose.Enabled = False
        Me.gbEM.Enabled = False
    End Sub

    Private Sub SetFormEnabled()
        Me.GbFile.Enabled = True
        Me.GbContent.Enabled = True
        Me.GbOtv.Enabled = True
        Me.btnMakeFile.Enabled = True
        Me.btnJournal.Enabled = True
        Me.btnClose.Enabled = True
        Me.gbEM.Enabled = True
    End Sub

    ''' <summary>
    ''' After the journal dialog closes, the next number and the file list are fetched again, as
    ''' after a run.
    ''' </summary>
    Private Sub btnJournal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJournal.Click
        Dim frmJournal As New Frm4512U_ECVT_JOURNAL
        frmJournal.ShowDialog()

        'Обновляем Номер ЭКВТ
        Me.tbNUM_F.Text = GetNextFreeNUM_F().ToString

        Call FillGrid_PS(Me.TbFilePathToEM.Text)

    End Sub

    ''' <summary>
    ''' The dialog starts at the configured source path when Dir confirms that it exists, not at the
    ''' current text box value, and errors from Dir are ignored. Choosing a folder reloads the grid.
    ''' The dialog is disposed after each use.
    ''' </summary>
    Private Sub BtnFolderBrowserEM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowserEM.Click
        Dim strDirectory As String = gPathToECC4512U_KA_Secret.Trim
        If strDirectory.Length > 0 Then
            If strDirectory.Substring(strDirectory.Length - 1, 1) = "\" Then
                strDirectory = strDirectory.Substring(0, strDirectory.Length - 1)
            End If
            Try
                If Dir(strDirectory, vbDirectory).Trim.Length <> 0 Then
                    Me.FolderBrowserDialog1.SelectedPath = strDirectory
                End If
            Catch ex As Exception
            End Try
        End If

        If Me.FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If Me.FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
                Me.TbFilePathToEM.Text = Me.FolderBrowserDialog1.SelectedPath
                Call FillGrid_PS(Me.TbFilePathToEM.Text)
            End If
        End If
        Me.FolderBrowserDialog1.Dispose()

    End Sub


    ''' <summary>
    ''' Replaces a large ECVT in the source folder with an archive of it. Old archive files for the
    ''' same base name are deleted, the file is archived to "&lt;base&gt;.arj" with
    ''' AddFileToArjArchive, and then the original ECVT is deleted. Returns True with the archive's
    ''' file name in sNameARJ; every failure shows an error and returns False.
    ''' </summary>
    Public Function DivFile(ByVal sFullPathEC As String, ByVal sNameFileEC As String, ByRef sNameARJ As String) As Boolean
        Dim myPath As String
        Dim sFullPathToEC As String
        Dim sFullPathToARJ As String

        ' The ARJ32.EXE path is built correctly whether or not gAppBCCASPath ends with a
        ' backslash.
        If Mid(Trim(gAppBCCASPath), Len(Trim(gAppBCCASPath)), 1) = "\" Then
            myPath = gAppBCCASPath + "ARJ32.EXE"
        Else
            myPath = gAppBCCASPath + "\ARJ32.EXE"
        End If

        If File.Exists(myPath) = False Then
            MsgError("Не найден файл " + myPath, Me.Text)
            Return False
        End If

        sFullPathToARJ = Me.TbFilePathToEM.Text.Trim + "\" + Path.GetFileNameWithoutExtension(sNameFileEC) + ".arj"
        sFullPathToEC = Me.TbFilePathToEM.Text.Trim + "\" + Path.GetFileNameWithoutExtension(sNameFileEC) + ".a*"

        ' Old archive files are removed only when "<base>.arj" already exists. Kill with the
        ' pattern "<base>.a*" then also deletes numbered parts such as "<base>.a01".
        If File.Exists(sFullPathToARJ) Then
            'Удаляем файл 
            Try
                Kill(sFullPathToEC)
            Catch ex As Exception
                'Сообщение об ошибке'
                MsgError("Ошибка при удалении уже существующего архивного файла " + vbCrLf + _
                         Path.GetFileNameWithoutExtension(sNameFileEC) + ".arj" + vbCrLf + _
                         "из каталога " + vbCrLf + _
                         Me.TbFilePathToEM.Text.Trim + vbCrLf + _
                         ex.Message, Me.Text)
                Return False
            End Try
        End If

        If Not AddFileToArjArchive(sFullPathToARJ, Me.TbFilePathToEM.Text.Trim + "\" + sNameFileEC, 5000L) Then
            MsgError("Ошибка при формировании архивного файла " + sFullPathToARJ, Me.Text)
            Return False
        End If
        Try
            ' The ECVT is deleted only after archiving succeeded, so if archiving fails the
            ' original stays in place. If this delete fails, the new archive and the original both
            ' remain.
            Kill(Me.TbFilePathToEM.Text.Trim + "\" + sNameFileEC)
        Catch ex As Exception
            'Сообщение об ошибке'
            MsgError("Ошибка при удалении файла " + Me.TbFilePathToEM.Text.Trim + "\" + sNameFileEC, Me.Text)
            Return False
        End Try

        sNameARJ = Path.GetFileName(sFullPathToARJ)
        Return True
    End Function

    ''' <summary>
    ''' Works like BtnFolderBrowserEM_Click, but starts from the current text box value and does not
    ''' reload the grid, because the output folder has no effect on the list.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim strDirectory As String = Me.TbFilePath.Text.Trim
        If strDirectory.Length > 0 Then
            If strDirectory.Substring(strDirectory.Length - 1, 1) = "\" Then
                strDirectory = strDirectory.Substring(0, strDirectory.Length - 1)
            End If
            Try
                If Dir(strDirectory, vbDirectory).Trim.Length <> 0 Then
                    Me.FolderBrowserDialog1.SelectedPath = strDirectory
                End If
            Catch ex As Exception
            End Try
        End If

        If Me.FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If Me.FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
                Me.TbFilePath.Text = Me.FolderBrowserDialog1.SelectedPath
            End If
        End If
        Me.FolderBrowserDialog1.Dispose()

    End Sub

    ''' <summary>
    ''' Filters the typed text and refreshes the displayed archive name on every change. This also
    ''' runs when the Load handler and btnMakeFile_Click set the number in code.
    ''' </summary>
    Private Sub tbNUM_f_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNUM_F.TextChanged
        Call Common.FiltrInputNumber(Me.tbNUM_F)
        'Устанавливаем наименование файла
        Call SetARJFileName()
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control in tab order and is marked handled; the same pattern
    ''' is used for the date, name, position, checkbox and subfolder fields.
    ''' </summary>
    Private Sub TxtNUM_Z_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNUM_F.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub TxtDATE_Z_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_F.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbFIO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub TxtDOLGNOST_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDOLGNOST.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' In the phone field, Enter jumps back to tbNUM_F instead of moving to the next control in tab
    ''' order.
    ''' </summary>
    Private Sub txtTELEFON_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbTELEFON.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.tbNUM_F.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The formation date is reformatted when focus leaves the field, and the archive name is
    ''' refreshed from it. TextChanged only filters input, so the displayed name follows the date
    ''' when the field loses focus.
    ''' </summary>
    Private Sub TxtDATE_Z_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F.LostFocus
        Call Common.FormatInputDate(Me.tbDATE_F, True)
        'Устанавливаем наименование файла
        Call SetARJFileName()
    End Sub

    Private Sub TxtDATE_Z_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F.TextChanged
        Call Common.FiltrInputDate(Me.tbDATE_F)
    End Sub

    ''' <summary>
    ''' Ticks every row whose file currently has at most 5 242 880 bytes on disk. Larger files, and
    ''' rows whose size cannot be read, keep their current value. The current row is restored after
    ''' the loop.
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        Dim CurrentRowIndex As Int32 = Me.GridDoc.CurrentRowIndex
        For i As Int32 = 0 To Me.GridDocCount - 1
            Dim pSize As Long = 0
            If SizeARJ(Me.TbFilePathToEM.Text.Trim + "\" + DSXml.Tables(0).Rows(i)("FileName").ToString.Trim, pSize) = True Then
                If pSize <= 5242880 Then
                    Me.GridDoc.Item(i, 0) = True
                End If
            End If
        Next
        Me.GridDoc.CurrentRowIndex = CurrentRowIndex
    End Sub

    ''' <summary>
    ''' Clears every tick, including the ticks of large files, and restores the current row
    ''' afterwards.
    ''' </summary>
    Private Sub btnUnSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUnSelectAll.Click
        Dim CurrentRowIndex As Int32 = Me.GridDoc.CurrentRowIndex
        For i As Int32 = 0 To Me.GridDocCount - 1
            Me.GridDoc.Item(i, 0) = False
        Next
        Me.GridDoc.CurrentRowIndex = CurrentRowIndex
    End Sub


    Private Sub chkNewDirectory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkNewDirectory.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbNewDirectory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNewDirectory.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Ticking the box suggests today's date as the subfolder name if the name is blank. Unticking
    ''' clears the name, so FillFullPathToARJ adds no subfolder.
    ''' </summary>
    Private Sub chkNewDirectory_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNewDirectory.CheckedChanged
        Me.tbNewDirectory.Enabled = Me.chkNewDirectory.Checked
        If Me.chkNewDirectory.Checked And Me.tbNewDirectory.Text.Trim.Length = 0 Then
            Me.tbNewDirectory.Text = Format(DateTime.Now, "dd.MM.yyyy")
        End If
        If Not Me.chkNewDirectory.Checked Then
            Me.tbNewDirectory.Text = ""
        End If
    End Sub

    Private Sub tbNewDirectory_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNewDirectory.TextChanged
        Call Common.FiltrFileName(Me.tbNewDirectory)
    End Sub

    Private Sub tbDATE_O_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_O.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbDATE_O_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_O.TextChanged
        Call Common.FiltrInputDate(Me.tbDATE_O)
    End Sub

    Private Sub tbDATE_O_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_O.LostFocus
        Call Common.FormatInputDate(Me.tbDATE_O, True)
    End Sub

    ''' <summary>
    ''' Selecting a name first clears position and phone, then fills each from the matching DS_FIO
    ''' row when its value is not DBNull.
    ''' </summary>
    Private Sub cmbFIO_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFIO.SelectedIndexChanged
        Me.tbTELEFON.Text = ""
        Me.tbDOLGNOST.Text = ""

        Dim Index As Int32 = Me.cmbFIO.SelectedIndex

        If Index >= 0 Then
            If Not IsDBNull(DS_FIO.Tables(0).Rows(Index)("TEL")) Then
                Me.tbTELEFON.Text = DS_FIO.Tables(0).Rows(Index)("TEL").ToString.Trim
            End If
            If Not IsDBNull(DS_FIO.Tables(0).Rows(Index)("DOL")) Then
                Me.tbDOLGNOST.Text = DS_FIO.Tables(0).Rows(Index)("DOL").ToString.Trim
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty sDate from the month dialog leaves the field unchanged. Focus returns to tbDATE_F,
    ''' so its LostFocus handler later reformats the date and refreshes the archive name.
    ''' </summary>
    Private Sub btnMonth_DATE_F_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_F.Click
        Dim DataStart As String = Me.tbDATE_F.Text.Trim

        Dim frmMonthDialog As FrmMonth = New FrmMonth(DataStart, False)
        frmMonthDialog.ShowDialog()


        Me.tbDATE_F.Text = IIf(frmMonthDialog.sDate.Trim.Length > 0, frmMonthDialog.sDate.Trim, Me.tbDATE_F.Text)

        Me.tbDATE_F.Focus()
    End Sub

    ''' <summary>
    ''' Works like the formation-date button, but focus is not moved back to tbDATE_O.
    ''' </summary>
    Private Sub btnMonth_DATE_O_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_O.Click
        Dim DataStart As String = Me.tbDATE_O.Text.Trim

        Dim frmMonthDialog As FrmMonth = New FrmMonth(DataStart, False)
        frmMonthDialog.ShowDialog()


        Me.tbDATE_O.Text = IIf(frmMonthDialog.sDate.Trim.Length > 0, frmMonthDialog.sDate.Trim, Me.tbDATE_O.Text)

    End Sub

    ''' <summary>
    ''' Rescans the source folder, which also replaces any manual ticks with the default ticks based
    ''' on file size.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click

        Call FillGrid_PS(Me.TbFilePathToEM.Text)

    End Sub

    ''' <summary>
    ''' Writes the fixed protocol heading: title, protocol file name, current time, source and
    ''' output folders, and the column header row. Returns 0, or -16 after an error message when
    ''' writing fails; btnMakeFile_Click then closes the file and stops.
    ''' </summary>
    Private Function MakeTitleProtokol(ByVal strNameFileProtokol As String, ByVal intNFileProtokol As Int32, ByVal PathToFiles As String) As Int32
        Try
            Print(intNFileProtokol, "===============================================================================================================" + vbCrLf)
            Print(intNFileProtokol, "Протокол формирования архивных файлов с ЭКВТ по УК (код вида контракта 1, 2, 3, 4 или 9)" + vbCrLf)
            Print(intNFileProtokol, "===============================================================================================================" + vbCrLf)
            Print(intNFileProtokol, " " + vbCrLf)
            Print(intNFileProtokol, "Файл протокола              : " + strNameFileProtokol + vbCrLf)
            Print(intNFileProtokol, "Дата и время                : " + Format(DateTime.Now, "dd.MM.yyyy HH:mm:ss") + vbCrLf)
            Print(intNFileProtokol, "Каталог с ЭКВТ              : " + Me.TbFilePathToEM.Text.Trim + vbCrLf)
            Print(intNFileProtokol, "Каталог с архивными файлами : " + PathToFiles + vbCrLf)
            Print(intNFileProtokol, " " + vbCrLf)
            Print(intNFileProtokol, "===============================================================================================================" + vbCrLf)
            Print(intNFileProtokol, "I Номер  I                   Имя файла ( ЭКВТ или УКЭП )                    I       Имя архивного файла       I" + vbCrLf)
            Print(intNFileProtokol, "===============================================================================================================" + vbCrLf)
        Catch ex As Exception
            '"result = Не удалось записать в файл протокола."
            Message.Error("Ошибка записи в файл протокола " + strNameFileProtokol + " .", ex.Message)
            Return -16
        End Try

        '"result = выполнена."
        Return 0
    End Function

    ''' <summary>
    ''' Writes the closing line and the two totals passed by MakeFileARJ, with the same convention
    ''' of returning 0 or -16.
    ''' </summary>
    Public Function MakeFootProtokol(ByVal strNameFileProtokol As String, ByVal intNFileProtokol As Int32, ByVal lngCountAll As Long, ByVal lngCountARJ As Long) As Int32
        Try
            Print(intNFileProtokol, "===============================================================================================================" + vbCrLf)
            Print(intNFileProtokol, " " + vbCrLf)
            Print(intNFileProtokol, "Всего обработано файлов ( ЭКВТ и УКЭП )    : " & lngCountAll & vbCrLf)
            Print(intNFileProtokol, "Всего создано архивных файлов              : " & lngCountARJ & vbCrLf)
            Print(intNFileProtokol, " " + vbCrLf)
        Catch ex As Exception
            '"result = Не удалось записать в файл протокола."
            Message.Error("Ошибка записи в файл протокола " + strNameFileProtokol + " .", ex, "")
            Return -16
        End Try

        '"result = выполнена."
        Return 0
    End Function

    ''' <summary>
    ''' Opens the last run's protocol in Notepad without waiting for it. Before the first run the
    ''' field is empty and only a hint is shown. btnMakeFile_Click calls this handler directly after
    ''' each run.
    ''' </summary>
    Private Sub btnProtocol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProtocol.Click
        If sFileProtokol.Length = 0 Then
            Message.Information("Файл протокола будет сформирован после формирования архивных файлов.", "", Me.Text)
            Exit Sub
        End If

        Try
            If IO.File.Exists(sFileProtokol) Then
                Call Shell("notepad.exe """ + sFileProtokol + """", AppWinStyle.NormalNoFocus, False)
            Else
                Message.Information("Файл с протоколом " + sFileProtokol + " не найден.", Me.Text)
            End If
        Catch ex As Exception
            Message.Information("Ошибка при открытии файла " + sFileProtokol + vbCrLf + _
                             ex.ToString, Me.Text)
        End Try
    End Sub

End Class
