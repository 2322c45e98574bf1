' Lists ECKR files from a chosen folder in a grid and packs the ticked ones, with their UKEP
' companions, into numbered .arj archives split at about 5 MB. It copies these archives to an
' output folder, registers the archives and their entries through stored procedures and logs the
' run to a text protocol. Load restores settings, fetches the next free number and calls
' FillGrid_EC, which rebuilds DSXml and the style ts that later handlers read by row.
' btnMakeFile_Click runs Check, opens the protocol and calls MakeFileARJ, which stages files in
' temporary folders and registers each archive. The number and the grid are then re-read.
Imports System.IO
Public Class Frm4512U_ECKR_ARJ

    ''' <summary>
    ''' Path of the protocol from the last run of btnMakeFile_Click that got past protocol creation.
    ''' It stays empty until then, and btnProtocol_Click uses the empty value to tell the user that
    ''' no protocol exists yet.
    ''' </summary>
    Private sFileProtokol As String = ""
    ''' <summary>
    ''' Rebuilt from scratch by each FillGrid_EC call. Its table 0, named FILE_INFO, is the grid's
    ''' data source and the only place the selection flags live. Check, MakeFileARJ and the grid
    ''' handlers read rows by grid row index. That index stays valid because the table style turns
    ''' sorting off.
    ''' </summary>
    Private DSXml As DataSet = New DataSet
    ''' <summary>
    ''' One table style is reused across refreshes. Its MappingName FILE_INFO must equal the table
    ''' name FillGrid_EC gives dtDocs, because Check and MakeFileARJ look the table up by this
    ''' MappingName.
    ''' </summary>
    Private ts As DataGridTableStyle = New DataGridTableStyle
    ''' <summary>
    ''' Number of columns that got a grid style in the last FillGrid_EC call. Seven of the nine
    ''' table columns get one, so ARJ_NAME and FileNameUKEP stay in the data but are not shown.
    ''' </summary>
    Private tsColumnsCount As Integer = 0
    ''' <summary>
    ''' Row count of the last grid fill. The select-all loops iterate up to it, and the counter
    ''' label shows it as the total.
    ''' </summary>
    Private GridDocCount As Integer = 0
    Private DS_Residents As DataSet = New DataSet
    Private DS_PS As DataSet = New DataSet
    ''' <summary>
    ''' Filled on load with the list shown in cmbFIO. cmbFIO_SelectedIndexChanged reads its rows by
    ''' the combo index, so row order must match item order.
    ''' </summary>
    Private DS_FIO As DataSet = New DataSet

    ''' <summary>
    ''' Order matters here. The combo list is filled before the saved name is put in, and the
    ''' position and phone are restored after the name, because selecting a name clears both fields.
    ''' The file date is set before GetNextFreeNUM_F, which reads it. SetARJFileName runs once both
    ''' number and date are known.
    ''' </summary>
    Private Sub Frm4512U_ECKR_ARJ_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ReadUpolnomB(cmbFIO, DS_FIO, "FIO", "PR_4512")
        cmbFIO.Text = ReadValueFromSetFileByBank_ID("4512U_FIO")
        tbDOLGNOST.Text = ReadValueFromSetFileByBank_ID("4512U_DOL")
        tbTELEFON.Text = ReadValueFromSetFileByBank_ID("4512U_TEL")
        tbDATE_F.Text = Format(gBaseDate, "dd.MM.yyyy")
        tbNUM_F.Text = GetNextFreeNUM_F().ToString()
        SetARJFileName()
        ' The send date is derived from the file date by DATE_ADD_WORK_DAYS with an offset of 1.
        tbDATE_O.Text = DATE_ADD_WORK_DAYS(1, tbDATE_F.Text)
        TbFilePath.Text = gPathToECK4512U_ARJ.Trim
        If TbFilePath.Text.Length > 0 Then
            ' A trailing backslash is cut so later code can append "\" and a name without doubling
            ' the separator. A missing archive folder only warns here, since Check blocks
            ' archiving until an existing folder is given.
            If TbFilePath.Text.Substring(TbFilePath.Text.Length - 1, 1) = "\" Then TbFilePath.Text = TbFilePath.Text.Substring(0, TbFilePath.Text.Length - 1)
            If Not Directory.Exists(TbFilePath.Text) Then
                MsgBox("Указан не существующий путь к каталогу с архивными файлами.", MsgBoxStyle.Exclamation, Me.Text)
            End If

        End If
        TbFilePathToEM.Text = gPathToECK4512U_KA_Secret.Trim
        If TbFilePathToEM.Text.Length > 0 Then
            If TbFilePathToEM.Text.Substring(TbFilePathToEM.Text.Length - 1, 1) = "\" Then TbFilePathToEM.Text = TbFilePathToEM.Text.Substring(0, TbFilePathToEM.Text.Length - 1)
            ' Without an existing ECKR folder there is nothing to list. The selection and
            ' archiving buttons are switched off, and the grid stays empty until a folder is
            ' picked with BtnFolderBrowserEM.
            If Not Directory.Exists(TbFilePathToEM.Text) Then
                MsgBox("Указан не существующий путь к каталогу для ЭККР, подписанных УКЭП и зашифрованных.", MsgBoxStyle.Exclamation, Me.Text)
                btnSelectAll.Enabled = False
                btnUnSelectAll.Enabled = False
                btnMakeFile.Enabled = False
            Else
                FillGrid_EC(TbFilePathToEM.Text)
            End If
        End If


        cmbFIO.Focus()
        SetLabelsBold(Me)
    End Sub

    'Запрашивает у к/с очередной порядковый номер архивного файла за день
    'для  банка <gBankNUM_ZCur>
    Private Function GetNextFreeNUM_F() As Integer
        Dim myDataSet As DataSet = New DataSet
        Dim intNUM_FCur As Integer

        GetNextFreeNUM_F = 0
        intNUM_FCur = 0
        If tbDATE_F.Text.Trim.Length > 0 Then
            Try
                ' The bank ID and the SQL-formatted file date are written straight into the
                ' command text, and the first result row must carry a NUM_F column.
                Dim da As New SqlClient.SqlDataAdapter("EXECUTE U4512_ECKR_DEF_NUM_F @BANK_ID	  = " & gBANK_ID.ToString & ",  @DATE_F	  = " & FormatDateForSQL(tbDATE_F.Text.Trim), gConString)
                da.SelectCommand.CommandTimeout = gCommandTimeout
                da.Fill(myDataSet)
                intNUM_FCur = Convert.ToInt32(myDataSet.Tables(0).Rows(0).Item("NUM_F"))
            Catch exSQL As Exception
                intNUM_FCur = 0
                MsgError("Ошибка при вычислении Номера архивного файла (процедура U4512_ECKR_DEF_NUM_F)." + vbCrLf + exSQL.Message.ToString, "Сообщение об ошибке")
            Finally
                ' Every database helper in this form closes the shared connection in its Finally
                ' block, whether the call worked or not.
                gConString.Close()
            End Try
        End If
        GetNextFreeNUM_F = intNUM_FCur
    End Function

    ''' <summary>
    ''' Calls U4512_ECKR_DELETE for the given FILE_ID to remove an archive header row.
    ''' AddDetailsArchive uses it to drop the header it registered when an entry of that archive
    ''' cannot be recorded. Only return code 10 and exceptions are reported; other non-zero codes
    ''' pass silently.
    ''' </summary>
    Public Shared Sub DeleteNUM_F(ByVal sFileID As String)
        Dim myDataSet As DataSet = New DataSet
        Dim ReturnCode As Integer
        Try
            Dim da As New SqlClient.SqlDataAdapter("EXECUTE U4512_ECKR_DELETE" & " @BANK_ID	        = " & gBANK_ID.ToString() & ", @FILE_ID          = " & sFileID & ", @RC               = 0", gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(myDataSet)
            ReturnCode = CType(myDataSet.Tables(0).Rows(0).Item("RC"), Integer)

            If Not ReturnCode = 0 Then
                If ReturnCode = 10 Then
                    MsgError("Ошибка при удалении заголовка архивного файла ежедневного обмена.", "Сообщение об ошибке")
                End If
            End If
        Catch exSQL As Exception
            MsgError("Ошибка при удалении заголовка архивного файла ежедневного обмена." + vbCrLf + exSQL.Message.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes the final archive folder into Path: the chosen folder, plus the optional subfolder
    ''' when the checkbox is ticked and a name is given. The subfolder is created on demand so the
    ''' directory check in MakeFileARJ finds it.
    ''' </summary>
    Private Sub FillFullPathToARJ(ByRef Path As String)

        Path = TbFilePath.Text.Trim
        If chkNewDirectory.Checked = True And tbNewDirectory.Text.Trim.Length > 0 Then
            Path = Path & "\" & tbNewDirectory.Text.Trim
            If Not Directory.Exists(Path) Then
                Directory.CreateDirectory(Path)
            End If

        End If
    End Sub
    ''' <summary>
    ''' Runs one archiving pass end to end. Check validates the form, the protocol is opened and
    ''' given its header, and the form is locked while MakeFileARJ works. Afterwards the result is
    ''' reported, the next number and the grid are re-read, and the protocol is closed and shown.
    ''' The responsible person's details and any empty default paths are then saved.
    ''' </summary>
    Private Sub btnMakeFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMakeFile.Click
        Dim strMsg As String = ""
        Dim sFullPathToARJ As String = ""
        Dim intN As Integer = 0
        Dim intFileProtokol As Integer
        Dim intProtCreated As Integer
        Dim intFIsCreated As Integer
        Dim strProtName As String
        Dim strPathToProtokol As String
        If Not Check() Then Exit Sub
        FillFullPathToARJ(sFullPathToARJ)
        intFileProtokol = 0
        intProtCreated = 0
        ' The protocol name stamp is the working date as yyyyMMdd followed by the clock time as
        ' HHmm. Month 3 becomes "03" and day 15 stays "15", and 14:07 adds "1407". A second run
        ' within the same minute and working date therefore gets the same protocol name.
        Dim MyStr As String = gBaseDate.Year.ToString() & _
            If(gBaseDate.Month >= 10, gBaseDate.Month.ToString(), "0" & gBaseDate.Month.ToString()) & _
            If(gBaseDate.Day >= 10, gBaseDate.Day.ToString(), "0" & gBaseDate.Day.ToString()) & _
            Format(DateTime.Now, "HHmm")
        strProtName = "ECKR_ARJ_" + MyStr + ".txt"
        strPathToProtokol = gPathProtokol + "\" + strProtName

        ' intFileProtokol is the file number later used by Print and FileClose. Any non-zero
        ' result from MakeProtokol ends the click before the form is locked or anything is
        ' archived.
        intProtCreated = MakeProtokol(strPathToProtokol, intFileProtokol)
        If intProtCreated <> 0 Then Exit Sub

        intFIsCreated = MakeTitleProtokol(strPathToProtokol, intFileProtokol, sFullPathToARJ)
        ' The header failed after the file was opened, so it is closed before leaving.
        If intFIsCreated <> 0 Then
            FileClose(intFileProtokol)
            Exit Sub
        End If

        SetFormDisabled()
        ' aNameFileArc always ends with one empty slot, so UBound equal to 1 means exactly one
        ' archive was made and the singular message is used. Otherwise the names are listed from
        ' index 0 to UBound minus 1.
        If MakeFileARJ(sFullPathToARJ, intFileProtokol, strPathToProtokol) Then
            If UBound(aNameFileArc) = 1 Then
                strMsg = "Архивный файл " & vbCrLf _
                                & aNameFileArc(0) & vbCrLf & vbCrLf _
                                & "успешно сформирован и записан в каталог " & vbCrLf _
                                & sFullPathToARJ & "." & vbCrLf & vbCrLf _
                                & "Внимание !" & vbCrLf _
                                & "Перед отправкой в территориальное учреждение Банка России архивный файл необходимо снабдить кодом аутентификации."
            Else
                strMsg = "Архивные файлы: " & vbCrLf
                For intN = 0 To UBound(aNameFileArc) - 1
                    strMsg += "- " & aNameFileArc(intN) & vbCrLf
                Next
                strMsg = strMsg & vbCrLf & "успешно сформированы и записаны в каталог " & vbCrLf _
                                & sFullPathToARJ & "." & vbCrLf & vbCrLf _
                                & "Внимание !" & vbCrLf _
                                & "Перед отправкой в территориальное учреждение Банка России архивные файлы необходимо снабдить кодом аутентификации."

            End If

            MsgBox(strMsg, MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox("Архивный файл не сформирован.", MsgBoxStyle.Information, Me.Text)
        End If

        ' New archive headers may now exist in the database, so the next free number is fetched
        ' again. The grid refill re-reads the ECKR folder.
        tbNUM_F.Text = GetNextFreeNUM_F().ToString
        FillGrid_EC(TbFilePathToEM.Text)
        ' The protocol is closed before it is opened in Notepad so the viewer sees everything
        ' written. sFileProtokol is set even when MakeFileARJ failed, since the protocol then
        ' holds the error text.
        FileClose(intFileProtokol)
        sFileProtokol = strPathToProtokol
        btnProtocol.Visible = True
        btnProtocol_Click(Me, EventArgs.Empty)
        SetFormEnabled()
        ' Each settings write has its own On Error Resume Next, so a failure saving one value does
        ' not stop the others or the path saves below.
        On Error Resume Next
        SetPrivateIni(gAppName, gBANK_ID.ToString + "_4512U_FIO", cmbFIO.Text, gBCCASSETFileName)
        On Error GoTo 0
        On Error Resume Next
        SetPrivateIni(gAppName, gBANK_ID.ToString + "_4512U_DOL", tbDOLGNOST.Text, gBCCASSETFileName)
        On Error GoTo 0
        On Error Resume Next
        SetPrivateIni(gAppName, gBANK_ID.ToString + "_4512U_TEL", tbTELEFON.Text, gBCCASSETFileName)
        On Error GoTo 0
        ' A folder is stored as default only when no default existed, so an already configured
        ' path is not overwritten from this form.
        If gPathToECK4512U_ARJ.Trim.Length = 0 Then
            gPathToECK4512U_ARJ = TbFilePath.Text.Trim
            On Error Resume Next
            SetPath(False, "PathToECK4512U_ARJ", TbFilePath.Text.Trim)
            On Error GoTo 0
        End If
        If gPathToECK4512U_KA_Secret.Trim.Length = 0 Then
            gPathToECK4512U_KA_Secret = TbFilePathToEM.Text.Trim
            On Error Resume Next
            SetPath(False, "PathToECK4512U_KA_Secret", TbFilePathToEM.Text.Trim)
            On Error GoTo 0
        End If

    End Sub

    ''' <summary>
    ''' Names, without folder, of the archives built by the last MakeFileARJ call. Entries are
    ''' appended by growing the array by one and filling the slot below the new bound, so the last
    ''' slot is always empty and UBound equals the number of archives. After two archives the array
    ''' has three slots and UBound is 2.
    ''' </summary>
    Private aNameFileArc(0) As String

    ''' <summary>
    ''' Builds archives for all ticked rows and returns True only when every archive was built and
    ''' copied to sFullPathToARJ. Files are copied into a staging folder, which is archived whenever
    ''' the next file would push the staged size past 5242880 bytes. Finished archives gather in a
    ''' second temporary folder and reach the target only at the end. Database registration and
    ''' protocol lines follow; their failures are logged but do not change the result.
    ''' </summary>
    Private Function MakeFileARJ(ByVal sFullPathToARJ As String, ByVal iNFileProtokol As Integer, ByVal sNameFileProtokol As String) As Boolean
        Dim i As Integer, j As Integer, k As Integer
        Dim sFileName As String = ""
        Dim sPathToFiles As String = ""
        Dim sFile As String = ""
        Dim sFileUKEP As String = ""
        Dim sNameFileTmpDir As String = ""
        Dim strPathToDirTmp As String = ""
        Dim strNameDirTmp As String = ""
        Dim sFullPathToARJTmp As String = ""
        Dim sNameFileArc As String = ""
        Dim sNameFileARJ As String = ""

        Dim intNFileARJ As Integer = 1
        ReDim aNameFileArc(0)
        Dim aNameFile(0) As String
        Dim aNameFileUKEP(0) As String
        Dim bIsOK As Boolean = True
        Dim lngSize As Object = 0
        Dim lngSizeUKEP As Object = 0
        Dim lngSizeAll As Object = 0
        Dim bIsArchived As Boolean = False
        Dim intCount As Integer = 0
        Dim sNameTmpDir As String = ""
        Dim MsgText As String = ""
        Dim intRowsCount As Integer

        ' Stays False on every early exit, so the caller reports failure whenever the run stopped
        ' before the last step.
        MakeFileARJ = False
        sPathToFiles = TbFilePathToEM.Text.Trim
        ' Trailing separators and spaces are trimmed so paths built as folder & "\" & name have a
        ' single separator.
        sPathToFiles = sPathToFiles.TrimEnd(Path.DirectorySeparatorChar, " "c)
        ' The archiver executable must sit in the application folder. Without it nothing is
        ' staged, and False is returned after the message is written to the protocol.
        sFileName = gAppBCCASPath.TrimEnd(Path.DirectorySeparatorChar, " "c) & "\ARJ32.EXE"
        If Not File.Exists(sFileName) Then
            MsgText = "Не найден файл :" + vbCrLf + sFileName
            Beep()
            MsgBox(MsgText, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Print(iNFileProtokol, MsgText + vbCrLf)
        Else
            sFullPathToARJ = sFullPathToARJ.TrimEnd(Path.DirectorySeparatorChar, " "c)
            If Not Directory.Exists(sFullPathToARJ) Then
                MsgText = "Не найден каталог для архивных файлов :" & vbCrLf & sFullPathToARJ
                Beep()
                MsgBox(MsgText, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Print(iNFileProtokol, MsgText + vbCrLf)
            Else
                ' Both working folders are created under the system temporary folder with GUID
                ' names, so each run gets folders of its own.
                sNameTmpDir = Path.GetTempPath()
                sNameTmpDir = sNameTmpDir.TrimEnd(Path.DirectorySeparatorChar, " "c)
                If sNameTmpDir.Trim.Length = 0 Then
                    MsgText = "Не удалось определить путь к системному каталогу временных файлов."
                    Beep()
                    MsgBox(MsgText, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    Print(iNFileProtokol, MsgText + vbCrLf)
                Else
                    If Not Directory.Exists(sNameTmpDir) Then
                        MsgText = "Не найден системный каталог временных файлов :" & vbCrLf & sNameTmpDir
                        Beep()
                        MsgBox(MsgText, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        Print(iNFileProtokol, MsgText + vbCrLf)
                    Else

                        ' strPathToDirTmp holds the files going into the archive currently being
                        ' filled. It is deleted and replaced by a new GUID folder each time an
                        ' archive is built.
                        sNameFileTmpDir = Guid.NewGuid.ToString()
                        strPathToDirTmp = sNameTmpDir & "\" & sNameFileTmpDir
                        Try
                            If Not Directory.Exists(strPathToDirTmp) Then
                                Directory.CreateDirectory(strPathToDirTmp)
                            End If
                        Catch exDir As Exception
                            MsgText = "Ошибка создания подкаталога :" & vbCrLf & sNameFileTmpDir & vbCrLf & "в каталоге временных файлов :" & vbCrLf & sNameTmpDir & vbCrLf & vbCrLf & "Архивный файл не сформирован."
                            Beep()
                            MsgBox(MsgText, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Print(iNFileProtokol, MsgText + vbCrLf)
                            Exit Function
                        End Try
                        If Not Directory.Exists(strPathToDirTmp) Then
                            MsgText = "Не найден каталог :" & vbCrLf & strPathToDirTmp
                            Beep()
                            MsgBox(MsgText, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Print(iNFileProtokol, MsgText + vbCrLf)
                            Exit Function
                        End If

                        ' sFullPathToARJTmp collects the finished archives of this run. It lives
                        ' until the end, so the target folder receives archives only after all of
                        ' them were built.
                        strNameDirTmp = Guid.NewGuid.ToString()
                        sFullPathToARJTmp = sNameTmpDir & "\" & strNameDirTmp
                        Try
                            If Not Directory.Exists(sFullPathToARJTmp) Then
                                Directory.CreateDirectory(sFullPathToARJTmp)
                            End If
                        Catch exDir As Exception
                            MsgText = "Ошибка создания подкаталога :" & vbCrLf & strNameDirTmp & vbCrLf & "в каталоге временных файлов :" & vbCrLf & sNameTmpDir & vbCrLf & vbCrLf & "Архивный файл не сформирован."
                            Beep()
                            MsgBox(MsgText, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Print(iNFileProtokol, MsgText + vbCrLf)
                            Try
                                My.Computer.FileSystem.DeleteDirectory(strPathToDirTmp, FileIO.DeleteDirectoryOption.DeleteAllContents)
                            Catch ex As Exception
                            End Try
                            Exit Function
                        End Try
                        If Not Directory.Exists(sFullPathToARJTmp) Then
                            MsgText = "Не найден каталог :" & vbCrLf & sFullPathToARJTmp
                            Beep()
                            MsgBox(MsgText, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Print(iNFileProtokol, MsgText + vbCrLf)
                            Try
                                My.Computer.FileSystem.DeleteDirectory(strPathToDirTmp, FileIO.DeleteDirectoryOption.DeleteAllContents)
                            Catch ex As Exception
                            End Try
                            Exit Function
                        End If

                        Cursor.Current = Cursors.WaitCursor
                        ' The status text in effect before archiving is saved so that the failure
                        ' paths after this point, and the normal end, can restore it together with
                        ' the default cursor.
                        Dim sLbToolBarSaveText As String = LbToolBar.Text
                        LbToolBar.Text = "Подготовка к архивированию выбранных ЭККР ..."
                        ' DoEvents lets the status text repaint during the long run. The caller
                        ' has already disabled the form's groups and buttons, so they cannot be
                        ' used meanwhile.
                        Application.DoEvents()
                        ' The flag is read through the table named by ts.MappingName while names
                        ' come from table 0; both are the FILE_INFO table FillGrid_EC created.
                        ' aNameFile and aNameFileUKEP grow in step, so index j names an ECKR file
                        ' and its companion, which may be empty.
                        For i = 0 To DSXml.Tables(0).Rows.Count - 1
                            If DSXml.Tables(ts.MappingName.Trim.ToString()).Rows(i).Item("SELECT_FLAG") = True Then
                                ReDim Preserve aNameFile(UBound(aNameFile) + 1)
                                aNameFile(UBound(aNameFile) - 1) = DSXml.Tables(0).Rows(i).Item("FileName").ToString.Trim
                                ReDim Preserve aNameFileUKEP(UBound(aNameFileUKEP) + 1)
                                aNameFileUKEP(UBound(aNameFileUKEP) - 1) = DSXml.Tables(0).Rows(i).Item("FileNameUKEP").ToString.Trim
                            End If
                        Next
                        ' Numbering starts one below the form's number because each archive
                        ' increments it before naming, so the first archive gets the form's
                        ' number. With NUM_F 4 and two archives, the names end in _004 and _005.
                        intNFileARJ = CInt(tbNUM_F.Text.Trim())
                        intNFileARJ -= 1
                        LbToolBar.Text = "Архивирование " & UBound(aNameFile).ToString & " выбранных ЭККР ..."
                        Application.DoEvents()
                        For j = 0 To UBound(aNameFile) - 1
                            sFile = aNameFile(j)
                            sFileUKEP = aNameFileUKEP(j)

                            LbToolBar.Text = "Архивирование " & sFile & " ..."
                            Application.DoEvents()

                            ' A missing ECKR aborts the whole run, while a missing UKEP companion
                            ' below only warns and leaves that companion out.
                            If Not File.Exists(sPathToFiles & "\" & sFile) Then
                                MsgText = "Не найден файл ЭККР :" & vbCrLf _
                                                & sFile & vbCrLf _
                                                & "в каталоге :" & vbCrLf _
                                                & sPathToFiles & vbCrLf & vbCrLf _
                                                & "Архивный файл не сформирован."
                                Beep()
                                MsgBox(MsgText, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                LbToolBar.Text = sLbToolBarSaveText
                                Cursor.Current = Cursors.Default
                                Print(iNFileProtokol, MsgText + vbCrLf)
                                Try
                                    My.Computer.FileSystem.DeleteDirectory(strPathToDirTmp, FileIO.DeleteDirectoryOption.DeleteAllContents)
                                Catch ex As Exception
                                End Try
                                Try
                                    My.Computer.FileSystem.DeleteDirectory(sFullPathToARJTmp, FileIO.DeleteDirectoryOption.DeleteAllContents)
                                Catch ex As Exception
                                End Try

                                Exit Function
                            End If
                            ' bIsOK says whether the companion goes into the archive. It is False
                            ' when the row names no companion or the named file is absent, and
                            ' then the companion is neither sized nor copied.
                            bIsOK = True
                            If sFileUKEP.Trim.Length > 0 Then
                                If Not File.Exists(sPathToFiles & "\" & sFileUKEP) Then
                                    bIsOK = False
                                    MsgText = "Не найден файл УКЭП :" & vbCrLf _
                                                    & sFileUKEP & vbCrLf _
                                                    & "в каталоге :" & vbCrLf _
                                                    & sPathToFiles
                                    Beep()
                                    MsgBox(MsgText, MsgBoxStyle.Information, "Предупреждающее сообщение")
                                    Print(iNFileProtokol, MsgText + vbCrLf)
                                End If
                            Else
                                bIsOK = False
                            End If

                            ' DefFileSize returns the size through its second argument. A failure
                            ' on the ECKR, or on a present companion, aborts the run and removes
                            ' both temporary folders.
                            lngSize = 0
                            If Not DefFileSize(sPathToFiles & "\" & sFile, lngSize) Then
                                MsgText = "Ошибка при определении размера файла ЭККР :" & vbCrLf _
                                                & sFile & vbCrLf & vbCrLf _
                                                & "Архивный файл не сформирован."
                                Beep()
                                MsgBox(MsgText, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                LbToolBar.Text = sLbToolBarSaveText
                                Cursor.Current = Cursors.Default
                                Print(iNFileProtokol, MsgText + vbCrLf)
                                Try
                                    My.Computer.FileSystem.DeleteDirectory(strPathToDirTmp, FileIO.DeleteDirectoryOption.DeleteAllContents)
                                Catch ex As Exception
                                End Try
                                Try
                                    My.Computer.FileSystem.DeleteDirectory(sFullPathToARJTmp, FileIO.DeleteDirectoryOption.DeleteAllContents)
                                Catch ex As Exception
                                End Try

                                Exit Function
                            End If
                            lngSizeUKEP = 0
                            If bIsOK Then
                                If Not DefFileSize(sPathToFiles & "\" & sFileUKEP, lngSizeUKEP) Then
                                    MsgText = "Ошибка при определении размера файла УКЭП :" & vbCrLf _
                                                    & sFileUKEP & vbCrLf & vbCrLf _
                                                    & "Архивный файл не сформирован."
                                    Beep()
                                    MsgBox(MsgText, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                    LbToolBar.Text = sLbToolBarSaveText
                                    Cursor.Current = Cursors.Default
                                    Print(iNFileProtokol, MsgText + vbCrLf)
                                    Try
                                        My.Computer.FileSystem.DeleteDirectory(strPathToDirTmp, FileIO.DeleteDirectoryOption.DeleteAllContents)
                                    Catch ex As Exception
                                    End Try
                                    Try
                                        My.Computer.FileSystem.DeleteDirectory(sFullPathToARJTmp, FileIO.DeleteDirectoryOption.DeleteAllContents)
                                    Catch ex As Exception
                                    End Try
                                    Exit Function
                                End If
                            Else
                                lngSizeUKEP = 0
                            End If

                            ' The staged bytes plus this file and its companion are checked
                            ' against 5242880 before staging. If the sum is larger, the staged
                            ' files are archived first and this file opens the next archive. For
                            ' example, 4,000,000 staged plus a 1,500,000-byte file gives
                            ' 5,500,000, so the first archive is closed. The j <> 0 guard keeps
                            ' the first file from triggering this.
                            If j <> 0 And (lngSizeAll + lngSize + lngSizeUKEP) > 5242880L Then
                                intNFileARJ += 1
                                sNameFileARJ = MakeARJFileName(intNFileARJ)
                                sNameFileArc = sFullPathToARJTmp.Trim & "\" & sNameFileARJ
                                ReDim Preserve aNameFileArc(UBound(aNameFileArc) + 1)
                                aNameFileArc(UBound(aNameFileArc) - 1) = sNameFileARJ
                                Try
                                    Kill(sNameFileArc)
                                Catch ex As Exception
                                End Try

                                bIsArchived = False
                                intCount = 0
                                ' Archiving is tried up to four times. After each failure the user
                                ' is asked whether to retry, and answering No ends the attempts at
                                ' once.
                                Do While Not bIsArchived AndAlso intCount < 4
                                    intCount += 1
                                    ' All files of the staging folder are added, selected with the
                                    ' mask *.*.
                                    bIsArchived = AddFolderToArjArchive(sNameFileArc, strPathToDirTmp, 0L, "*.*", 0, Nothing, 0L, True)
                                    If Not bIsArchived Then
                                        If BCCAS.Message.Question("Произошла ошибка при архивации информации.", "Повторить попытку формирования архива ?", Text, True) = DialogResult.No Then
                                            Exit Do
                                        End If
                                    End If
                                Loop

                                If Not bIsArchived Then
                                    MsgText = "Ошибка добавления файлов в архив :" & vbCrLf _
                                                           & sNameFileArc & vbCrLf _
                                                           & "из каталога :" & vbCrLf _
                                                           & strPathToDirTmp & vbCrLf & vbCrLf _
                                                           & "Архивный файл не сформирован."
                                    Beep()
                                    MsgBox(MsgText, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                    LbToolBar.Text = sLbToolBarSaveText
                                    Cursor.Current = Cursors.Default
                                    Print(iNFileProtokol, MsgText + vbCrLf)
                                    Try
                                        My.Computer.FileSystem.DeleteDirectory(strPathToDirTmp, FileIO.DeleteDirectoryOption.DeleteAllContents)
                                    Catch ex As Exception
                                    End Try
                                    Try
                                        My.Computer.FileSystem.DeleteDirectory(sFullPathToARJTmp, FileIO.DeleteDirectoryOption.DeleteAllContents)
                                    Catch ex As Exception
                                    End Try
                                    Exit Function
                                End If
                                ' After a successful archive the staging folder is replaced by a
                                ' new, empty GUID folder and the running size is reset. The next
                                ' archive therefore contains only files staged from here on.
                                Try
                                    My.Computer.FileSystem.DeleteDirectory(strPathToDirTmp, FileIO.DeleteDirectoryOption.DeleteAllContents)
                                Catch ex As Exception
                                End Try
                                sNameFileTmpDir = Guid.NewGuid.ToString()
                                strPathToDirTmp = sNameTmpDir & "\" & sNameFileTmpDir
                                Try
                                    If Not Directory.Exists(strPathToDirTmp) Then
                                        Directory.CreateDirectory(strPathToDirTmp)
                                    End If
                                Catch exDir As Exception
                                    MsgText = "Ошибка создания подкаталога :" & vbCrLf & sNameFileTmpDir & vbCrLf & "в каталоге временных файлов :" & vbCrLf & sNameTmpDir & vbCrLf & vbCrLf & "Архивный файл не сформирован."
                                    Beep()
                                    MsgBox(MsgText, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                    Print(iNFileProtokol, MsgText + vbCrLf)
                                    Try
                                        My.Computer.FileSystem.DeleteDirectory(sFullPathToARJTmp, FileIO.DeleteDirectoryOption.DeleteAllContents)
                                    Catch ex As Exception
                                    End Try
                                    Exit Function
                                End Try
                                If Not Directory.Exists(strPathToDirTmp) Then
                                    MsgText = "Не найден каталог :" & vbCrLf & strPathToDirTmp
                                    Beep()
                                    MsgBox(MsgText, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                    Print(iNFileProtokol, MsgText + vbCrLf)
                                    Try
                                        My.Computer.FileSystem.DeleteDirectory(sFullPathToARJTmp, FileIO.DeleteDirectoryOption.DeleteAllContents)
                                    Catch ex As Exception
                                    End Try
                                    Exit Function
                                End If

                                lngSizeAll = 0
                            End If

                            ' The copy overwrites a same-named file in the staging folder. A copy
                            ' failure aborts the run and removes both temporary folders.
                            Try
                                File.Copy(TbFilePathToEM.Text.Trim & "\" & sFile, strPathToDirTmp & "\" & sFile, True)
                            Catch exCopy As Exception
                                MsgText = "Ошибка копирования файла :" & vbCrLf & sFile & vbCrLf & "из каталога :" & vbCrLf & _
                                    TbFilePathToEM.Text.Trim & vbCrLf & "в каталог :" & vbCrLf & strPathToDirTmp & vbCrLf & vbCrLf & "Архивный файл не сформирован."
                                Beep()
                                MsgBox(MsgText, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                LbToolBar.Text = sLbToolBarSaveText
                                Cursor.Current = Cursors.Default
                                Print(iNFileProtokol, MsgText + vbCrLf)
                                Try
                                    My.Computer.FileSystem.DeleteDirectory(strPathToDirTmp, FileIO.DeleteDirectoryOption.DeleteAllContents)
                                Catch ex As Exception
                                End Try
                                Try
                                    My.Computer.FileSystem.DeleteDirectory(sFullPathToARJTmp, FileIO.DeleteDirectoryOption.DeleteAllContents)
                                Catch ex As Exception
                                End Try
                                Exit Function
                            End Try

                            If bIsOK Then
                                Try
                                    File.Copy(Me.TbFilePathToEM.Text.Trim & "\" & sFileUKEP, strPathToDirTmp & "\" & sFileUKEP, True)
                                Catch exCopy As Exception
                                    MsgText = "Ошибка копирования файла :" & vbCrLf & sFileUKEP & vbCrLf & "из каталога :" & vbCrLf & _
                                             TbFilePathToEM.Text.Trim & vbCrLf & "в каталог :" & vbCrLf & strPathToDirTmp & vbCrLf & vbCrLf & "Архивный файл не сформирован."
                                    Beep()
                                    MsgBox(MsgText, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                    LbToolBar.Text = sLbToolBarSaveText
                                    Cursor.Current = Cursors.Default
                                    Print(iNFileProtokol, MsgText + vbCrLf)
                                    Try
                                        My.Computer.FileSystem.DeleteDirectory(strPathToDirTmp, FileIO.DeleteDirectoryOption.DeleteAllContents)
                                    Catch ex As Exception
                                    End Try
                                    Try
                                        My.Computer.FileSystem.DeleteDirectory(sFullPathToARJTmp, FileIO.DeleteDirectoryOption.DeleteAllContents)
                                    Catch ex As Exception
                                    End Try
                                    Exit Function
                                End Try
                            End If


                            ' The running total counts only bytes staged for the current archive,
                            ' companions included.
                            lngSizeAll = lngSizeAll + lngSize + lngSizeUKEP
                            lngSize = 0
                            lngSizeUKEP = 0

                        Next
                        ' Whatever is still staged after the loop forms the last archive. When the
                        ' running total is zero, no final archive is built.
                        If lngSizeAll > 0 Then
                            intNFileARJ += 1
                            sNameFileARJ = MakeARJFileName(intNFileARJ)
                            sNameFileArc = sFullPathToARJTmp.Trim & "\" & sNameFileARJ
                            ReDim Preserve aNameFileArc(UBound(aNameFileArc) + 1)
                            aNameFileArc(UBound(aNameFileArc) - 1) = sNameFileARJ
                            Try
                                Kill(sNameFileArc)
                            Catch ex As Exception
                            End Try

                            bIsArchived = False
                            intCount = 0
                            Do While Not bIsArchived AndAlso intCount < 4
                                intCount += 1
                                bIsArchived = AddFolderToArjArchive(sNameFileArc, strPathToDirTmp, 0L, "*.*", 0, Nothing, 0L, True)
                                If Not bIsArchived Then
                                    If BCCAS.Message.Question("Произошла ошибка при архивации информации.", "Повторить попытку формирования архива ?", Text, True) = DialogResult.No Then
                                        Exit Do
                                    End If
                                End If
                            Loop

                            If Not bIsArchived Then
                                MsgText = "Ошибка добавления файлов в архив :" & vbCrLf _
                                       & sNameFileArc & vbCrLf _
                                       & "из каталога :" & vbCrLf _
                                       & strPathToDirTmp & vbCrLf & vbCrLf _
                                       & "Архивный файл не сформирован."
                                Beep()
                                MsgBox(MsgText, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                LbToolBar.Text = sLbToolBarSaveText
                                Cursor.Current = Cursors.Default
                                Print(iNFileProtokol, MsgText + vbCrLf)
                                Try
                                    My.Computer.FileSystem.DeleteDirectory(strPathToDirTmp, FileIO.DeleteDirectoryOption.DeleteAllContents)
                                Catch ex As Exception
                                End Try
                                Try
                                    My.Computer.FileSystem.DeleteDirectory(sFullPathToARJTmp, FileIO.DeleteDirectoryOption.DeleteAllContents)
                                Catch ex As Exception
                                End Try
                                Exit Function
                            End If
                            Try
                                My.Computer.FileSystem.DeleteDirectory(strPathToDirTmp, FileIO.DeleteDirectoryOption.DeleteAllContents)
                            Catch ex As Exception
                            End Try
                        End If

                        ' Only now are the archives copied to the target folder, overwriting files
                        ' of the same name. A failure returns False and leaves any archives
                        ' already copied in place.
                        For j = 0 To UBound(aNameFileArc) - 1
                            Try
                                File.Copy(sFullPathToARJTmp.Trim & "\" & aNameFileArc(j), sFullPathToARJ.Trim & "\" & aNameFileArc(j), True)
                            Catch exCopy As Exception
                                MsgText = "Ошибка копирования файла :" & vbCrLf & aNameFileArc(j) & vbCrLf & "из каталога :" & vbCrLf & _
                                    sFullPathToARJTmp & vbCrLf & "в каталог :" & vbCrLf & sFullPathToARJ & vbCrLf & vbCrLf & "Архивный файл не сформирован."
                                Beep()
                                MsgBox(MsgText, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                LbToolBar.Text = sLbToolBarSaveText
                                Cursor.Current = Cursors.Default
                                Print(iNFileProtokol, MsgText + vbCrLf)
                                Try
                                    My.Computer.FileSystem.DeleteDirectory(sFullPathToARJTmp, FileIO.DeleteDirectoryOption.DeleteAllContents)
                                Catch ex As Exception
                                End Try
                                Exit Function
                            End Try

                        Next

                        LbToolBar.Text = "Вывод результатов архивирования файлов в Журнал регистрации архивных файлов ..."
                        Application.DoEvents()

                        ' Registration works per archive. The entry list is read back,
                        ' AddHeadArchive registers the archive, and each entry is printed with a
                        ' running number. Only entries passing IsFileEC get a detail row, so UKEP
                        ' companions are logged but not registered. After one detail fails,
                        ' AddDetailsArchive has already deleted the header, and bHeadExists stops
                        ' further inserts for that archive.
                        Dim sError As String = ""
                        Dim arrDETAILS As New List(Of String)
                        intRowsCount = 0
                        For j = 0 To UBound(aNameFileArc) - 1
                            arrDETAILS.Clear()
                            ' GetArchiveFileNames fills arrDETAILS for the archive as copied to
                            ' the target. When it returns False, or the list is empty, the
                            ' protocol gets a note and no database rows are written for that
                            ' archive.
                            If GetArchiveFileNames(sFullPathToARJ.Trim & "\" & aNameFileArc(j), arrDETAILS, sError) Then
                                If arrDETAILS.Count > 0 Then
                                    Dim FILE_ID As Integer = 0
                                    Dim sERRORMSG As String = ""
                                    If AddHeadArchive(sFullPathToARJ.Trim, aNameFileArc(j), FILE_ID, sERRORMSG) Then
                                        Dim bHeadExists As Boolean = True
                                        For k = 0 To arrDETAILS.Count - 1
                                            intRowsCount += 1
                                            ' Each protocol row holds the running number
                                            ' right-aligned in 8 characters, three spaces, the
                                            ' entry name padded to 64, three spaces and the
                                            ' archive name. This matches the column heading
                                            ' written by MakeTitleProtokol.
                                            Print(iNFileProtokol, intRowsCount.ToString().PadLeft(8) + Space(3) + arrDETAILS.Item(k).PadRight(64) + Space(3) + aNameFileArc(j) + vbCrLf)
                                            Dim fiEC As FileInfo = New FileInfo(sPathToFiles & "\" & arrDETAILS.Item(k))
                                            If bHeadExists AndAlso IsFileEC(fiEC) Then
                                                If Not AddDetailsArchive(aNameFileArc(j), fiEC, FILE_ID, sERRORMSG) Then
                                                    Print(iNFileProtokol, vbCrLf & sERRORMSG & vbCrLf & vbCrLf)
                                                    bHeadExists = False
                                                End If
                                            End If
                                        Next
                                    Else
                                        Print(iNFileProtokol, vbCrLf & sERRORMSG & vbCrLf & vbCrLf)
                                    End If

                                Else
                                    MsgText = "Архивный файл " & aNameFileArc(j) & " не содержит файлов." & vbCrLf & "Протокол содержит неполную информацию."
                                    Print(iNFileProtokol, MsgText + vbCrLf)
                                End If
                            Else
                                MsgText = "Не удалось проверить архивный файл " & aNameFileArc(j) & " на наличие файлов." & vbCrLf & "Протокол содержит неполную информацию."
                                Print(iNFileProtokol, MsgText + vbCrLf)
                            End If
                        Next

                        Try
                            My.Computer.FileSystem.DeleteDirectory(strPathToDirTmp, FileIO.DeleteDirectoryOption.DeleteAllContents)
                        Catch ex As Exception
                        End Try

                        Try
                            My.Computer.FileSystem.DeleteDirectory(sFullPathToARJTmp, FileIO.DeleteDirectoryOption.DeleteAllContents)
                        Catch ex As Exception
                        End Try

                        ' intRowsCount counts every entry of every archive, companions included,
                        ' and UBound(aNameFileArc) is the number of archives built.
                        MakeFootProtokol(sNameFileProtokol, iNFileProtokol, intRowsCount, UBound(aNameFileArc))
                        LbToolBar.Text = sLbToolBarSaveText
                        Cursor.Current = Cursors.Default
                        MakeFileARJ = True
                    End If
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Returns True and the length of the file at FullPath through pSize. When FileInfo cannot
    ''' supply the length, it shows an error and returns False, and the callers then leave that row
    ''' untouched.
    ''' </summary>
    Public Function SizeARJ(ByVal FullPath As String, ByRef pSize As Long) As Boolean
        Dim myFileInfo As FileInfo
        Try
            myFileInfo = New FileInfo(FullPath)
            pSize = myFileInfo.Length
            SizeARJ = True
        Catch ex As Exception
            MsgError("Ошибка при определении размера файла электронного сообщения: " + vbCrLf + FullPath + vbCrLf + ex.ToString(), Me.Text)
            SizeARJ = False
        End Try
    End Function

    ''' <summary>
    ''' Validates the form in a fixed order and stops at the first failing rule, showing its message
    ''' and focusing the control to correct. It returns True only when every rule passed and at
    ''' least one row is ticked. When some ticked rows lack the UKEP mark, the user may still
    ''' continue with OK.
    ''' </summary>
    Private Function Check() As Boolean
        Dim i As Integer
        Dim intCountROWSSelected As Integer = 0
        Dim jntCountROWSUKEP As Integer = 0

        Check = False
        If gPathTemp.Trim.Length = 0 Then
            Beep()
            MsgBox("Неверный путь к каталогу для временных файлов." + vbCrLf + vbCrLf + "Зайдите в пункт главного меню" + vbCrLf + "Файл -> Настройка - > Рабочие каталоги" + _
                   vbCrLf + "и укажите каталог для временных файлов" + vbCrLf + "(раздел ""3. Прочие каталоги для хранения и обработки информации"")." + vbCrLf, MsgBoxStyle.Information, Me.Text)
        ElseIf tbNUM_F.Text.Trim.Length = 0 Then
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
        ElseIf FormatDateForEqual(tbDATE_F.Text.Trim) < FormatDateForEqual("01.03.2018") Then
            Beep()
            MsgBox("Дата формирования файла не должна быть ранее даты вступления в силу Инструкции Банка России № 181-И.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_F.Focus()
        ElseIf tbDATE_O.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Дата отправления файла.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_O.Focus()
        ElseIf FormatDateForEqual(tbDATE_F.Text.Trim) > FormatDateForEqual(tbDATE_O.Text.Trim) Then
            Beep()
            MsgBox("Дата отправления файла не должна быть ранее даты формирования.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_O.Focus()
        ElseIf cmbFIO.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует ФИО ответственного лица.", MsgBoxStyle.Exclamation, Me.Text)
            cmbFIO.Focus()
        ElseIf tbDOLGNOST.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Должность ответственного лица.", MsgBoxStyle.Exclamation, Me.Text)
            tbDOLGNOST.Focus()
        ElseIf tbTELEFON.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Контактный телефон ответственного лица.", MsgBoxStyle.Exclamation, Me.Text)
            tbTELEFON.Focus()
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
        ElseIf TbFilePathToEM.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Путь к каталогу с электронными сообщениями.", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderBrowserEM.Focus()
        ElseIf Not Directory.Exists(TbFilePathToEM.Text.Trim) Then
            Beep()
            MsgBox("Указан не существующий путь к каталогу с электронными сообщениями.", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderBrowserEM.Focus()
        Else
            intCountROWSSelected = 0
            jntCountROWSUKEP = 0
            ' Counts ticked rows and, among them, those whose PR_UKEP mark is non-empty.
            ' FillGrid_EC sets that mark to "*" when a companion was found.
            For i = 0 To DSXml.Tables(0).Rows.Count - 1
                If DSXml.Tables(ts.MappingName.Trim.ToString()).Rows(i).Item("SELECT_FLAG") = True Then
                    intCountROWSSelected += 1
                    If DSXml.Tables(0).Rows(i).Item("PR_UKEP").ToString.Trim.Length > 0 Then
                        jntCountROWSUKEP += 1
                    End If
                End If
            Next
            ' No ticked row is a hard stop. Ticked rows without a companion only need
            ' confirmation, and Cancel returns False.
            If intCountROWSSelected = 0 Then
                Beep()
                MsgBox("В списке не выбрано ни одно ЭККР.", MsgBoxStyle.Exclamation, Me.Text)
                GridDoc.Focus()
            ElseIf jntCountROWSUKEP < intCountROWSSelected Then
                If MsgBox("Не все выбранные для архивации ЭККР подписаны УКЭП." + vbCrLf + vbCrLf + _
                    "Продолжить выполнение операции?" + vbCrLf, MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, Me.Text) = MsgBoxResult.Cancel Then
                    Check = False
                    Exit Function
                End If
                Check = True
            Else
                Check = True
            End If
        End If
    End Function

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Rebuilds DSXml from the files in strDirPath, keeping only names that fit the ECKR pattern,
    ''' and restyles the grid. Each row gets a flag, an N_PS value cut from the name, dates, size,
    ''' the UKEP mark and the companion name. An empty path clears the grid and leaves the archive
    ''' button as it was. Otherwise the buttons follow whether any row was found.
    ''' </summary>
    Public Sub FillGrid_EC(ByVal strDirPath As String)
        Dim dtDocs As DataTable
        Dim TextColumn As DataColumn
        Dim dr As DataRow
        Dim i As Integer
        Dim fi As FileInfo
        Dim N_PS As String
        Dim strFileUKEP As String
        Dim aDirectory As DirectoryInfo

        'Окончательно применяемые объекты
        DSXml.Dispose()
        DSXml = New DataSet
        dtDocs = New DataTable("FILE_INFO")
        LbCount.Text = ""
        GridDocCount = 0
        btnSelectAll.Enabled = False
        btnUnSelectAll.Enabled = False
        If strDirPath.Trim.Length > 0 Then
            TextColumn = New DataColumn
            TextColumn.DataType = Type.GetType("System.Boolean")
            TextColumn.ColumnName = "SELECT_FLAG"
            TextColumn.AutoIncrement = False
            TextColumn.Caption = "SELECT_FLAG"
            TextColumn.ReadOnly = False
            TextColumn.Unique = False
            dtDocs.Columns.Add(TextColumn)

            TextColumn = New DataColumn
            TextColumn.DataType = Type.GetType("System.String")
            TextColumn.ColumnName = "N_PS"
            TextColumn.AutoIncrement = False
            TextColumn.Caption = "N_PS"
            TextColumn.ReadOnly = True
            TextColumn.Unique = False
            dtDocs.Columns.Add(TextColumn)

            TextColumn = New DataColumn
            TextColumn.DataType = Type.GetType("System.String")
            TextColumn.ColumnName = "FileName"
            TextColumn.AutoIncrement = False
            TextColumn.Caption = "FileName"
            TextColumn.ReadOnly = False
            TextColumn.Unique = False
            dtDocs.Columns.Add(TextColumn)

            TextColumn = New DataColumn
            TextColumn.DataType = Type.GetType("System.DateTime")
            TextColumn.ColumnName = "FileCreationTime"
            TextColumn.AutoIncrement = False
            TextColumn.Caption = "FileCreationTime"
            TextColumn.ReadOnly = False
            TextColumn.Unique = False
            dtDocs.Columns.Add(TextColumn)

            TextColumn = New DataColumn
            TextColumn.DataType = Type.GetType("System.DateTime")
            TextColumn.ColumnName = "FileLastWriteTime"
            TextColumn.AutoIncrement = False
            TextColumn.Caption = "FileLastWriteTime"
            TextColumn.ReadOnly = False
            TextColumn.Unique = False
            dtDocs.Columns.Add(TextColumn)

            TextColumn = New DataColumn
            TextColumn.DataType = Type.GetType("System.Int64")
            TextColumn.ColumnName = "FileLegth"
            TextColumn.AutoIncrement = False
            TextColumn.Caption = "FileLegth"
            TextColumn.ReadOnly = False
            TextColumn.Unique = False
            dtDocs.Columns.Add(TextColumn)

            TextColumn = New DataColumn
            TextColumn.DataType = Type.GetType("System.String")
            TextColumn.ColumnName = "ARJ_NAME"
            TextColumn.AutoIncrement = False
            TextColumn.Caption = ""
            TextColumn.ReadOnly = False
            TextColumn.Unique = False
            dtDocs.Columns.Add(TextColumn)

            TextColumn = New DataColumn
            TextColumn.DataType = Type.GetType("System.String")
            TextColumn.ColumnName = "PR_UKEP"
            TextColumn.AutoIncrement = False
            TextColumn.Caption = "PR_UKEP"
            TextColumn.ReadOnly = True
            TextColumn.Unique = False
            dtDocs.Columns.Add(TextColumn)

            TextColumn = New DataColumn
            TextColumn.DataType = Type.GetType("System.String")
            TextColumn.ColumnName = "FileNameUKEP"
            TextColumn.AutoIncrement = False
            TextColumn.Caption = "FileNameUKEP"
            TextColumn.ReadOnly = False
            TextColumn.Unique = False
            dtDocs.Columns.Add(TextColumn)

            DSXml.Tables.Add(dtDocs)
            aDirectory = New DirectoryInfo(strDirPath)
            i = -1
            N_PS = ""


            For Each fi In aDirectory.GetFiles

                ' A name qualifies when it is longer than 58 characters, starts with DC but not
                ' DCEI or DCKR, and has 5 or 6 at index 21. It must also lack the UKEP extension
                ' and have exactly one dot, at index 55. A 55-character base plus ".pdf" is 59
                ' characters long and passes the length test. IsFileEC repeats these checks
                ' without the length rule.
                If fi.Name.ToString().Trim().Length > 58 Then
                    If fi.Name.ToString().Trim.Substring(0, 2) = "DC" And (fi.Name.ToString().Trim.Substring(21, 1) = "5" Or fi.Name.ToString().Trim.Substring(21, 1) = "6") And fi.Name.ToString().Trim.Substring(0, 4) <> "DCEI" And fi.Name.ToString().Trim.Substring(0, 4) <> "DCKR" And fi.Extension.ToUpper() <> "." + gExpUKEP.ToUpper() And fi.Name.IndexOf(".") = 55 And fi.Name.IndexOf(".") = fi.Name.LastIndexOf(".") Then
                        i += 1
                        dr = dtDocs.NewRow
                        ' Files above 5242880 bytes start unticked, and GridDoc_Click and
                        ' btnSelectAll_Click never tick them either. Such a file has to be split
                        ' with DivFile before its content can be archived.
                        If fi.Length <= 5242880L Then
                            dr.Item("SELECT_FLAG") = True
                        Else
                            dr.Item("SELECT_FLAG") = False
                        End If

                        ' N_PS joins five slices of the name with "/": characters 2-9, 11-14,
                        ' 16-19, 21 and 23. A name starting DC12345678_0001_0002_5_1 gives
                        ' 12345678/0001/0002/5/1.
                        N_PS = fi.Name.ToString.Trim.Substring(2, 8) & "/" & fi.Name.ToString.Trim.Substring(11, 4) & "/" & fi.Name.ToString.Trim.Substring(16, 4) & "/" & fi.Name.ToString.Trim.Substring(21, 1) & "/" & fi.Name.ToString.Trim.Substring(23, 1)
                        dr.Item("N_PS") = N_PS
                        dr.Item("FileName") = fi.Name.ToString().Trim()
                        ' Creation times before 2011 are replaced by the last write time.
                        ' AddDetailsArchive applies the same rule when it stores D_EC.
                        If Year(fi.CreationTime) >= 2011 Then
                            dr.Item("FileCreationTime") = fi.CreationTime
                        Else
                            dr.Item("FileCreationTime") = fi.LastWriteTime
                        End If

                        dr.Item("FileLastWriteTime") = fi.LastWriteTime
                        dr.Item("FileLegth") = fi.Length
                        strFileUKEP = ""
                        ' Names whose extension begins with .a, such as an .arj file or a numbered
                        ' volume, are checked with CheckExistUKEP_ARJ, and other files with
                        ' CheckExistUKEP. Both fill strFileUKEP when a companion applies to this
                        ' row.
                        If fi.Name.Substring(fi.Name.IndexOf("."), 2).ToUpper = ".A" Then
                            dr.Item("PR_UKEP") = IIf(CheckExistUKEP_ARJ(aDirectory, fi, strFileUKEP), "*", "")
                        Else
                            dr.Item("PR_UKEP") = IIf(CheckExistUKEP(aDirectory, fi, strFileUKEP), "*", "")
                        End If
                        dr.Item("FileNameUKEP") = strFileUKEP
                        dtDocs.Rows.Add(dr)

                    End If
                End If

            Next
            ' Table styles are cleared before the data source changes, and the reused ts is
            ' emptied and refilled, so column styles from an earlier fill do not pile up.
            GridDoc.TableStyles.Clear()
            GridDoc.DataSource = DSXml.Tables(0)

            tsColumnsCount = 0
            ts.GridColumnStyles.Clear()
            ts.AllowSorting = False
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True
            ts.MappingName = "FILE_INFO"
            ts.RowHeadersVisible = True

            ts.HeaderFont = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, (CType(204, Byte)))

            ts.AlternatingBackColor = Color.LightGray
            ts.BackColor = Color.WhiteSmoke

            ts.PreferredRowHeight = 19

            GridDocCount = DSXml.Tables(0).Rows.Count
            ' The counter shows the current row, one-based, over the total, or 0 when the grid is
            ' empty.
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString()) & " / " & GridDocCount.ToString()
            For i = 0 To DSXml.Tables(0).Columns.Count - 1

                Dim MyTextColumn As DataGridTextBoxColumn = New DataGridTextBoxColumn
                Dim MyBoolColumn As DataGridBoolColumn = New DataGridBoolColumn()
                MyTextColumn.ReadOnly = True
                MyTextColumn.NullText = ""
                MyTextColumn.Alignment = HorizontalAlignment.Left

                MyBoolColumn.ReadOnly = False
                MyBoolColumn.NullText = ""
                MyBoolColumn.Alignment = HorizontalAlignment.Center

                MyBoolColumn.AllowNull = False
                ' SELECT_FLAG is the first table column and so the first styled column.
                ' GridDoc_Click and the select-all handlers address it as column 0. Columns
                ' without a Case branch get no style and are not shown.
                Select Case DSXml.Tables(0).Columns(i).ColumnName.Trim
                    Case "SELECT_FLAG"
                        MyBoolColumn.HeaderText = "Включить" + vbCrLf + "в архивный" + vbCrLf + "файл"
                        MyBoolColumn.MappingName = "SELECT_FLAG"
                        MyBoolColumn.Width = 80
                        ts.GridColumnStyles.Add(MyBoolColumn)
                        tsColumnsCount += 1
                    Case "N_PS"
                        MyTextColumn.HeaderText = "Номер" + vbCrLf + "УК"
                        MyTextColumn.MappingName = "N_PS"
                        MyTextColumn.Width = 140
                        MyTextColumn.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(MyTextColumn)
                        tsColumnsCount += 1
                    Case "FileName"
                        MyTextColumn.HeaderText = "Имя" + vbCrLf + "файла" + vbCrLf + "ЭККР"
                        MyTextColumn.MappingName = "FileName"
                        MyTextColumn.Width = 370
                        MyTextColumn.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(MyTextColumn)
                        tsColumnsCount += 1
                    Case "FileCreationTime"
                        MyTextColumn.HeaderText = "Дата и время" + vbCrLf + "создания" + vbCrLf + "файла ЭККР"
                        MyTextColumn.MappingName = "FileCreationTime"
                        MyTextColumn.Width = 120
                        MyTextColumn.Alignment = HorizontalAlignment.Center
                        MyTextColumn.Format = "dd.MM.yyyy HH:mm:ss"
                        ts.GridColumnStyles.Add(MyTextColumn)
                        tsColumnsCount += 1
                    Case "FileLastWriteTime"
                        MyTextColumn.HeaderText = "Дата и время" + vbCrLf + "изменения" + vbCrLf + "файла ЭККР"
                        MyTextColumn.MappingName = "FileLastWriteTime"
                        MyTextColumn.Width = 120
                        MyTextColumn.Alignment = HorizontalAlignment.Center
                        MyTextColumn.Format = "dd.MM.yyyy HH:mm:ss"
                        ts.GridColumnStyles.Add(MyTextColumn)
                        tsColumnsCount += 1
                    Case "FileLegth"
                        MyTextColumn.HeaderText = "Размер" + vbCrLf + "файла" + vbCrLf + "ЭККР"
                        MyTextColumn.MappingName = "FileLegth"
                        MyTextColumn.Width = 70
                        MyTextColumn.Alignment = HorizontalAlignment.Right
                        MyTextColumn.Format = "N0"
                        ts.GridColumnStyles.Add(MyTextColumn)
                        tsColumnsCount += 1
                    Case "PR_UKEP"
                        MyTextColumn.HeaderText = "Признак" + vbCrLf + "наличия" + vbCrLf + "УКЭП"
                        MyTextColumn.MappingName = "PR_UKEP"
                        MyTextColumn.Width = 80
                        MyTextColumn.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(MyTextColumn)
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

        If DSXml.Tables(0).Rows.Count > 0 Then
            btnSelectAll.Enabled = True
            btnUnSelectAll.Enabled = True
            btnMakeFile.Enabled = True
        Else
            btnSelectAll.Enabled = False
            btnUnSelectAll.Enabled = False
            btnMakeFile.Enabled = False
        End If

        ' Audit users may browse the list but the archive button is switched off for them.
        If BCCAS.Current.User.IsAUDIT Then btnMakeFile.Enabled = False
    End Sub

    ''' <summary>
    ''' Searches the folder for a companion of aFileES and returns True with its name on the first
    ''' hit. A file qualifies when its text before the first dot equals the ECKR's, the rest differs
    ''' from the ECKR extension, the last extension equals gExpUKEP, and the name contains .pdf.,
    ''' .tif. or .tiff. in lower or upper case. For an ECKR B.pdf, "B.pdf." plus the UKEP extension
    ''' matches.
    ''' </summary>
    Private Function CheckExistUKEP(ByVal arrFiles As DirectoryInfo, ByVal aFileES As FileInfo, ByRef FileUKEP As String) As Boolean
        Dim fi As FileInfo

        For Each fi In arrFiles.GetFiles
            ' Names without a dot are skipped because the Remove calls below need a dot position.
            If fi.Name.IndexOf(".") < 0 Then Continue For
            If fi.Name.Remove(fi.Name.IndexOf("."), fi.Name.Length - fi.Name.IndexOf(".")) = aFileES.Name.Remove(aFileES.Name.IndexOf("."), aFileES.Name.Length - aFileES.Name.IndexOf(".")) And
               fi.Name.Remove(0, fi.Name.IndexOf(".")) <> aFileES.Extension And
               fi.Name.Remove(0, fi.Name.LastIndexOf(".")).ToUpper() = "." + gExpUKEP.ToUpper() And
               (fi.Name.IndexOf(".pdf.") > 0 Or fi.Name.IndexOf(".PDF.") > 0 Or fi.Name.IndexOf(".tif.") > 0 Or fi.Name.IndexOf(".TIF.") > 0 Or fi.Name.IndexOf(".tiff.") > 0 Or fi.Name.IndexOf(".TIFF.") > 0) Then
                FileUKEP = fi.Name
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Handles rows that are .arj files or numbered volumes. It returns True when any companion of
    ''' the base name exists, but fills FileUKEP only on the row that carries it. The carrying row
    ''' is the highest-numbered volume, or the row itself when there is none.
    ''' </summary>
    Public Function CheckExistUKEP_ARJ(ByVal arrFiles As DirectoryInfo, ByVal aFileES As FileInfo, ByRef FileUKEP As String) As Boolean
        Dim fi As FileInfo
        Dim fa As FileInfo
        Dim intNumberARJ As Integer = 0
        Dim sNameArcCurrent As String = ""
        Dim bIsFileUKEP As Boolean

        ' The first pass lists files sharing the row's base name. The text two characters after
        ' the first dot is parsed, so B.a03 gives 3, and names that do not parse, such as
        ' companions, are skipped by the empty Catch.
        For Each fa In arrFiles.GetFiles(aFileES.Name.Remove(aFileES.Name.IndexOf("."), aFileES.Name.Length - aFileES.Name.IndexOf(".")) + ".*")
            If fa.Name.Remove(0, fa.Name.LastIndexOf(".")).ToUpper <> ".ARJ" Then
                Try
                    If CInt(fa.Name.Remove(0, fa.Name.IndexOf(".") + 2)) > intNumberARJ Then
                        intNumberARJ = CInt(fa.Name.Remove(0, fa.Name.IndexOf(".") + 2))
                    End If
                Catch ex As Exception
                End Try
            End If
        Next

        If intNumberARJ > 0 Then
            ' With a highest number of 2 the carrying name is the base plus ".a02". Row B.a02 then
            ' gets the companion name while B.arj and B.a01 only get the "*" mark, so the
            ' companion goes into an archive only together with B.a02.
            sNameArcCurrent = aFileES.Name.Remove(aFileES.Name.IndexOf("."), aFileES.Name.Length - aFileES.Name.IndexOf(".")) + ".a" + intNumberARJ.ToString.PadLeft(2, "0"c)
        Else
            sNameArcCurrent = aFileES.Name
        End If

        bIsFileUKEP = False

        ' The second pass looks at files matching the base plus ".*.*" and tests each for the
        ' companion form.
        For Each fi In arrFiles.GetFiles(aFileES.Name.Remove(aFileES.Name.IndexOf("."), aFileES.Name.Length - aFileES.Name.IndexOf(".")) + ".*.*")

            If fi.Name.Remove(0, fi.Name.LastIndexOf(".")).ToUpper = "." + gExpUKEP.ToUpper And _
                    (fi.Name.IndexOf(".pdf.") > 0 Or fi.Name.IndexOf(".PDF.") > 0 Or fi.Name.IndexOf(".tif.") > 0 Or fi.Name.IndexOf(".TIF.") > 0 Or fi.Name.IndexOf(".tiff.") > 0 Or fi.Name.IndexOf(".TIFF.") > 0) Then
                bIsFileUKEP = True
            End If

            ' When several companions match, the last one found wins, since the loop does not stop
            ' at a hit.
            If sNameArcCurrent.ToUpper = aFileES.Name.ToUpper And fi.Name.Remove(0, fi.Name.LastIndexOf(".")).ToUpper = "." + gExpUKEP.ToUpper And _
                        (fi.Name.IndexOf(".pdf.") > 0 Or fi.Name.IndexOf(".PDF.") > 0 Or fi.Name.IndexOf(".tif.") > 0 Or fi.Name.IndexOf(".TIF.") > 0 Or fi.Name.IndexOf(".tiff.") > 0 Or fi.Name.IndexOf(".TIFF.") > 0) Then
                FileUKEP = fi.Name
            End If

        Next
        If bIsFileUKEP Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Applies the same name test as the filter in FillGrid_EC, minus the length check. MakeFileARJ
    ''' uses it on archive entry names to decide which entries get a detail row, which leaves out
    ''' files with the UKEP extension.
    ''' </summary>
    Private Function IsFileEC(ByVal myFileInfo As FileInfo) As Boolean
        IsFileEC = False
        If myFileInfo.Name.Substring(0, 2) = "DC" And (myFileInfo.Name.Substring(21, 1) = "5" Or myFileInfo.Name.Substring(21, 1) = "6") And _
                   myFileInfo.Name.Substring(0, 4) <> "DCEI" And myFileInfo.Name.Substring(0, 4) <> "DCKR" And _
                   myFileInfo.Extension.ToUpper <> "." + gExpUKEP.ToUpper And myFileInfo.Name.IndexOf(".") = 55 And _
                   myFileInfo.Name.IndexOf(".") = myFileInfo.Name.LastIndexOf(".") Then
            IsFileEC = True
        End If
    End Function

    Private Sub GridDoc_CurrentCellChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString()) & " / " & GridDocCount.ToString()
    End Sub


    ''' <summary>
    ''' Reacts only to clicks on a data row in column 0. A file up to 5242880 bytes has its flag
    ''' flipped in code, since the table style is read-only. A bigger file is never ticked, but the
    ''' user may split it with DivFile, after which the grid is rebuilt and lists the volumes
    ''' instead.
    ''' </summary>
    Private Sub GridDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.Click
        Dim aPoint As Point
        Dim myResult As DataGrid.HitTestInfo
        aPoint = GridDoc.PointToClient(MousePosition)
        myResult = GridDoc.HitTest(aPoint)
        If myResult.Row >= 0 And myResult.Column = 0 Then
            Dim lSize As Long = 0
            ' The size is read from disk rather than from the FileLegth column, so a file changed
            ' since the last fill is judged by its current size.
            If SizeARJ(TbFilePathToEM.Text.Trim() + "\" + DSXml.Tables(0).Rows(myResult.Row).Item("FileName").ToString().Trim, lSize) Then
                If lSize > 5242880L Then
                    If BCCAS.Message.Question("Объём данного файла превышает 5 Мбайт." + vbCrLf + "По данному файлу необходимо предварительно сформировать многотомный архивный файл." + vbCrLf + vbCrLf + _
                        "Cформировать многотомный архивный файл?", Text, True) = DialogResult.Yes Then
                        Dim sNameArc As String = ""
                        ' On success the ECKR in the folder has been replaced by its volumes,
                        ' which is why the grid is rebuilt before leaving.
                        If DivFile(TbFilePathToEM.Text.Trim() + "\" + DSXml.Tables(0).Rows(myResult.Row).Item("FileName").ToString().Trim(), DSXml.Tables(0).Rows(myResult.Row).Item("FileName").ToString().Trim(), sNameArc) Then
                            MsgBox("Многотомный архивный файл " + sNameArc + " сформирован.", MsgBoxStyle.OkOnly, Me.Text)
                            FillGrid_EC(TbFilePathToEM.Text)
                            Exit Sub
                        End If
                    End If
                Else
                    GridDoc.Item(myResult.Row, 0) = Not CBool(GridDoc.Item(myResult.Row, 0))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Splits a large ECKR into a multi-volume archive named after it with the .arj extension, in
    ''' the ECKR folder, and returns that name through sNameARJ. When base.arj already exists, every
    ''' base.a* file is deleted first. Returns False with a message when the archiver is missing,
    ''' deletion fails, archiving fails or the source cannot be removed.
    ''' </summary>
    Public Function DivFile(ByVal sFullPathEC As String, ByVal sNameFileEC As String, ByRef sNameARJ As String) As Boolean
        Dim sNameFileARJ As String

        ' Joins the application folder and ARJ32.EXE with exactly one backslash, whatever the
        ' folder's last character is.
        If Mid(Trim(gAppBCCASPath), Len(Trim(gAppBCCASPath)), 1) = "\" Then
            sNameFileARJ = gAppBCCASPath & "ARJ32.EXE"
        Else
            sNameFileARJ = gAppBCCASPath & "\ARJ32.EXE"
        End If

        If Not File.Exists(sNameFileARJ) Then
            MsgError("Не найден файл " & sNameFileARJ, Me.Text)
            Return False
        Else

            Dim sFile_EC = TbFilePathToEM.Text.Trim + "\" + Path.GetFileNameWithoutExtension(sNameFileEC) + ".arj"
            Dim sFile_ECMask = TbFilePathToEM.Text.Trim + "\" + Path.GetFileNameWithoutExtension(sNameFileEC) + ".a*"
            If File.Exists(CStr(sFile_EC)) Then
                Try
                    Kill(CStr(sFile_ECMask))
                Catch ex As Exception
                    MsgError("Ошибка при удалении уже существующего архивного файла " + vbCrLf _
                             + Path.GetFileNameWithoutExtension(sNameFileEC) + ".arj" + vbCrLf _
                             + "из каталога " + vbCrLf + TbFilePathToEM.Text.Trim() + vbCrLf + ex.Message, Me.Text)
                    Return False
                End Try

            End If
            ' The source ECKR is deleted right after successful archiving. From then on only the volumes
            ' stand for it in the folder.
            If Not AddFileToArjArchive(CStr(sFile_EC), TbFilePathToEM.Text.Trim + "\" + sNameFileEC, 5000L) Then
                MsgError("Ошибка при формировании многотомного архивного файла " + vbCrLf _
                         + Path.GetFileNameWithoutExtension(sNameFileEC) + ".arj", Me.Text)
                Return False
            End If
            Try
                Kill(TbFilePathToEM.Text.Trim + "\" + sNameFileEC)
            Catch ex As Exception
                MsgError("Ошибка при удалении файла " + TbFilePathToEM.Text.Trim + "\" + sNameFileEC, Me.Text)
                Return False
            End Try

            sNameARJ = Path.GetFileName(CStr(sFile_EC))
            Return True
        End If
    End Function

    ''' <summary>
    ''' Inserts one detail row through U4512_ECKR_DETAILS_INSERT from values already prepared as
    ''' text, taking the bank ID from BCCAS.Current.Bank. N_PC and ND travel as command parameters.
    ''' Returns True only for return code 0; code 10 and exceptions are reported.
    ''' </summary>
    Private Function ARJ_DETAILS_INSERT(ByVal sFILE_ID As String, ByVal sRESIDENT_ID As String, ByVal sPS_ID As String, _
                                        ByVal sN_PS As String, ByVal sD_EC As String, ByVal sD_EC_LAST_WRITE As String, _
                                        ByVal sSIZE_EC As String, ByVal sND As String, ByVal sGF_FILES_ID As String, ByVal sCHANGES_NUMBER As Integer) As Boolean
        Dim myDataSet As DataSet = New DataSet
        Dim ReturnCode As Integer
        Try

            ARJ_DETAILS_INSERT = False
            Dim da As New SqlClient.SqlDataAdapter("EXECUTE U4512_ECKR_DETAILS_INSERT" + _
                                                   " @BANK_ID	        = " + BCCAS.Current.Bank.ID.ToString() + _
                                                   ", @FILE_ID          = " + sFILE_ID + _
                                                   ", @RESIDENT_ID      = " + sRESIDENT_ID + _
                                                   ",  @PS_ID            = " + sPS_ID + _
                                                   ",  @GF_FILES_ID      = " + sGF_FILES_ID + _
                                                   ",  @N_PC             = @pN_PC" + _
                                                   ",  @CHANGES_NUMBER   = " + sCHANGES_NUMBER.ToString() + _
                                                   ",  @D_EC             = " + FormatDateForSQL3(sD_EC) + _
                                                   ",  @D_EC_LAST_WRITE  = " + FormatDateForSQL3(sD_EC_LAST_WRITE) + _
                                                   ",  @SIZE_EC          = " + sSIZE_EC + _
                                                   ",  @ND               = @pND" + _
                                                   ",  @RC               = 0" _
                                                   , gConString)
            da.SelectCommand.Parameters.AddWithValue("@pN_PC", sN_PS)
            da.SelectCommand.Parameters.AddWithValue("@pND", sND)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(myDataSet)
            ReturnCode = CType(myDataSet.Tables(0).Rows(0).Item("RC"), Integer)

            If ReturnCode = 0 Then
                ARJ_DETAILS_INSERT = True
            Else
                If ReturnCode = 10 Then
                    MsgError("Ошибка при добавлении строки-детализации архивного файла в таблицу U4512_ECKR_DETAILS.", Me.Text)

                End If
            End If
        Catch exSQL As Exception
            ' On an exception the formatted date values are shown first, then the full exception
            ' text.
            MsgBox("D_EC = " + FormatDateForSQL3(sD_EC) + " , " + "sD_EC_LAST_WRITE = " + FormatDateForSQL3(sD_EC_LAST_WRITE))
            MsgError("Ошибка при добавлении строки-детализации архивного файла в таблицу U4512_ECKR_DETAILS." + vbCrLf + exSQL.ToString(), Me.Text)
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Registers one archive through U4512_ECKR_INSERT and returns its new FILE_ID for the detail
    ''' rows. NUM_F is read back from the name: in DCKR_rrrr_ffff_yyyymmdd_nnn.arj the three digits
    ''' at index 24 are the part number, so _007 gives 7. Return code 0 yields FILE_ID. Codes 10, 20
    ''' and any other code put a message in strMsgError and return False.
    ''' </summary>
    Private Function AddHeadArchive(ByVal sFullPathToARJ As String, ByVal sNameFileArc As String, ByRef intFILE_ID As Integer, ByRef strMsgError As String) As Boolean
        Dim myDataSet As New DataSet
        Dim ReturnCode As Integer
        AddHeadArchive = False
        intFILE_ID = 0
        strMsgError = ""
        Try

            Dim da As New SqlClient.SqlDataAdapter("EXECUTE U4512_ECKR_INSERT @BANK_ID	    = " + BCCAS.Current.Bank.ID.ToString() + _
                                                    ", @NUM_F        = " + CInt(sNameFileArc.Substring(24, 3)).ToString() + _
                                                    ", @DATE_F       = " + FormatDateForSQL(tbDATE_F.Text.Trim()).ToString() + _
                                                    ",  @DATE_O       = " + FormatDateForSQL(tbDATE_O.Text.Trim()).ToString() + _
                                                    ",  @NAM_BANK     = @pNAM_BANK" + _
                                                    ",  @REGN         = @pREGN" + _
                                                    ",  @FILB         = @pFILB" + _
                                                    ",  @FIO          = @pFIO" + _
                                                    ",  @DOLGNOST	    = @pDOLGNOST" + _
                                                    ",  @TELEFON	    = @pTELEFON" + _
                                                    ",  @VERSPO	    = @pVERSPO" + _
            ", @ARJFILENAME  = @pARJFILENAME" + _
            ",  @ARJFILEPATH  = @pARJFILEPATH" + _
            ",  @UID	        = " + BCCAS.Current.User.UID.ToString() + _
                                                    ",  @FILE_ID	    = 0 " + _
                                                    ",  @RC           " + _
                                                    "= 0" _
                                                    , gConString)
            da.SelectCommand.Parameters.AddWithValue("@pNAM_BANK", gBankName.Trim())
            ' REGN and FILB are characters 0-3 and 5-8 of gBankRegNumber, the same slices used in
            ' the archive names.
            da.SelectCommand.Parameters.AddWithValue("@pREGN", gBankRegNumber.Substring(0, 4))
            da.SelectCommand.Parameters.AddWithValue("@pFILB", gBankRegNumber.Substring(5, 4))
            da.SelectCommand.Parameters.AddWithValue("@pFIO", cmbFIO.Text.Trim)
            da.SelectCommand.Parameters.AddWithValue("@pDOLGNOST", tbDOLGNOST.Text.Trim)
            da.SelectCommand.Parameters.AddWithValue("@pTELEFON", tbTELEFON.Text.Trim)
            da.SelectCommand.Parameters.AddWithValue("@pVERSPO", BCCAS.Current.ProductName)
            da.SelectCommand.Parameters.AddWithValue("@pARJFILENAME", sNameFileArc)
            da.SelectCommand.Parameters.AddWithValue("@pARJFILEPATH", sFullPathToARJ)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            myDataSet.Clear()
            da.Fill(myDataSet)
            ReturnCode = CType(myDataSet.Tables(0).Rows(0).Item("RC"), Integer)


            Select Case ReturnCode
                Case 10
                    strMsgError = "Ошибка при добавлении в таблицу U4512_ECKR информации об архивном файле " & sNameFileArc & "." + vbCrLf + "Внимание !" + vbCrLf + "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов."
                    MsgError(strMsgError, Me.Text)
                    Exit Function
                Case 20
                    strMsgError = "Ошибка при удалении записей из таблицы U4512_ECKR и таблицы U4512_ECKR_DETAILS при обработке архивного файла " & sNameFileArc & "." + vbCrLf + "Внимание !" + vbCrLf + "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов."
                    MsgError(strMsgError, Me.Text)
                    Exit Function
                Case 0
                    ' FILE_ID is read from the same first result row as RC.
                    intFILE_ID = Convert.ToInt32(myDataSet.Tables(0).Rows(0).Item("FILE_ID"))
                Case Else
                    strMsgError = "Необработанный код возврата : " + ReturnCode.ToString() + vbCrLf + "Ошибка при добавлении в таблицу U4512_ECKR информации об архивном файле " + sNameFileArc + "." + vbCrLf + "Внимание !" + vbCrLf + "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов."
                    MsgError(strMsgError, Me.Text)
                    Exit Function
            End Select

        Catch exSQL As Exception
            strMsgError = "Ошибка при добавлении в таблицу U4512_ECKR информации об архивном файле " + sNameFileArc + "." + vbCrLf + "Внимание !" + vbCrLf + "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов." + vbCrLf + exSQL.Message
            MsgError(strMsgError, Me.Text)
            Exit Function
        Finally
            gConString.Close()
        End Try

        AddHeadArchive = True

    End Function

    ''' <summary>
    ''' Records one archive entry. It rebuilds N_PS from the name as FillGrid_EC does, loads the
    ''' matching record with Read_PS_BY_N_PS, and looks up GF_FILES_ID with the name passed through
    ''' EditExt, so volumes resolve to their .arj name. CHANGES_NUMBER comes from characters 35-38,
    ''' so 0002 gives 2. Any failure deletes the header with DeleteNUM_F, sets strMsgError and
    ''' returns False.
    ''' </summary>
    Private Function AddDetailsArchive(ByVal sNameFileArc As String, ByVal myFileInfo As FileInfo, ByVal intFILE_ID As Integer, ByRef strMsgError As String) As Boolean
        Dim myDataSet As New DataSet
        AddDetailsArchive = False
        strMsgError = ""
        Dim N_PS As String
        Dim ReturnCode As Integer
        Dim DS_PersonalScore As New DataSet
        DS_PersonalScore.Clear()
        N_PS = myFileInfo.Name.Substring(2, 8) & "/" & myFileInfo.Name.Substring(11, 4) & "/" & myFileInfo.Name.Substring(16, 4) & "/" & myFileInfo.Name.Substring(21, 1) & "/" & myFileInfo.Name.Substring(23, 1)
        If Not Read_PS_BY_N_PS(N_PS, DS_PersonalScore) Then
            DeleteNUM_F(intFILE_ID)
            strMsgError = "Ошибка при считывании информации УК " & N_PS & vbCrLf & "при обработке архивного файла " & sNameFileArc & "." + vbCrLf + "Внимание !" + vbCrLf + "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов."
            MsgError(strMsgError, Me.Text)
            Exit Function
        End If

        Dim GF_FILES_ID As Long
        ' Only the first row of the loaded record set is used for RESIDENT_ID and PS_ID.
        GF_FILES_ID = Read_GRAFIC_FILES_by_EC4512U(DS_PersonalScore.Tables(0).Rows(0).Item("RESIDENT_ID").ToString(), _
                                       DS_PersonalScore.Tables(0).Rows(0).Item("PS_ID").ToString(), EditExt(myFileInfo.Name))
        ' A value of zero or less is treated as no matching record.
        If GF_FILES_ID <= 0 Then
            strMsgError = "Не удалось найти информацию об электронной копии документа в базе данных валютного контроля," + vbCrLf _
            + "по которой было сформировано ЭККР c именем файла: " + vbCrLf + EditExt(myFileInfo.Name) + vbCrLf _
            + "Внимание !" + vbCrLf _
            + "Информация по архивному файлу " + sNameFileArc + " и всем ЭККР, включённым в архив, будет отсутствовать в Журнале регистрации архивных файлов."
            MsgError(strMsgError + vbCrLf + vbCrLf + "Возможны несколько причин возникновения данной ситуации: " + vbCrLf + _
                     " 1. Файл ЭККР был создан не с помощью АСВКБ." + vbCrLf + _
                     " 2. Файл ЭККР был создан с помощью АСВКБ, но имя файла ЭККР было изменено после создания." + vbCrLf + _
                     " 3. Из файла ЭККР был сформирован многотомный архивный файл, хотя размер электронного сообщения не превышал 5 242 880 байт (5 МБ)." + vbCrLf + _
                     " 4. Электронная копия документа была удалена из базы данных валютного контроля, уже после формирования по ней ЭККР.", Me.Text)
            DeleteNUM_F(intFILE_ID)
            Exit Function
        End If
        Try

            Dim da As New SqlClient.SqlDataAdapter("EXECUTE U4512_ECKR_DETAILS_INSERT" + _
                                                   " @BANK_ID	       = " + gBANK_ID.ToString() + _
                                                   ", @FILE_ID         = " + intFILE_ID.ToString() + _
                                                   ", @RESIDENT_ID     = " + DS_PersonalScore.Tables(0).Rows(0).Item("RESIDENT_ID").ToString + _
                                                   ",  @PS_ID           = " + DS_PersonalScore.Tables(0).Rows(0).Item("PS_ID").ToString + _
                                                   ",  @GF_FILES_ID     = " + GF_FILES_ID.ToString() + _
                                                   ",  @N_PC            = @pN_PC" + _
                                                   ",  @CHANGES_NUMBER  = " + CInt(myFileInfo.Name.Substring(35, 4)).ToString() + _
                                                   ",  @D_EC            = " + FormatDateForSQL3(Format(If(myFileInfo.CreationTime.Year < 2011, myFileInfo.LastWriteTime, myFileInfo.CreationTime), "dd.MM.yyyy HH:mm:ss")) + _
                                                   ",  @D_EC_LAST_WRITE = " + FormatDateForSQL3(Format(myFileInfo.LastWriteTime, "dd.MM.yyyy HH:mm:ss")) + _
                                                   ",  @SIZE_EC         = " + myFileInfo.Length.ToString() + _
                                                   ",  @ND              = @pND" + _
                                                   ",  @RC              = 0" _
                                                   , gConString)
            da.SelectCommand.Parameters.AddWithValue("@pN_PC", N_PS)
            da.SelectCommand.Parameters.AddWithValue("@pND", myFileInfo.Name)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(myDataSet)
            ReturnCode = CType(myDataSet.Tables(0).Rows(0).Item("RC"), Integer)


            If Not ReturnCode = 0 Then
                If ReturnCode = 10 Then
                    strMsgError = "Ошибка при добавлении в таблицу U4512_ECKR_DETAILS информации об ЭККР " + vbCrLf + myFileInfo.Name + vbCrLf + "входящим в архивный файл " + vbCrLf + sNameFileArc + "." + vbCrLf + "Внимание !" + vbCrLf + "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов."
                    DeleteNUM_F(intFILE_ID)
                    MsgError(strMsgError, Me.Text)
                    Exit Function
                Else
                    strMsgError = "Необработанный код возврата : " + ReturnCode.ToString() + vbCrLf + _
                        "Ошибка при добавлении в таблицу U4512_ECKR_DETAILS информации об ЭККР " + vbCrLf + myFileInfo.Name + vbCrLf + "входящим в архивный файл " + vbCrLf + sNameFileArc + "." + vbCrLf + "Внимание !" + vbCrLf + _
                        "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов."
                    DeleteNUM_F(intFILE_ID)
                    MsgError(strMsgError, Me.Text)
                    Exit Function
                End If
            End If

        Catch exSQL As Exception
            strMsgError = "Ошибка при добавлении в таблицу U4512_ECKR_DETAILS информации об ЭККР " + vbCrLf + myFileInfo.Name + vbCrLf + "входящим в архивный файл " + vbCrLf + sNameFileArc + "." + vbCrLf + "Внимание !" + vbCrLf + _
            "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов." + vbCrLf + exSQL.Message
            DeleteNUM_F(intFILE_ID)
            MsgError(strMsgError, Me.Text)
            Exit Function
        Finally
            gConString.Close()
        End Try

        AddDetailsArchive = True

    End Function

    ''' <summary>
    ''' Maps a volume or archive name to its .arj form. When characters 55-56 are .a in either case,
    ''' everything from index 55 is replaced by .arj, so B.a02 and B.arj both become B.arj. Other
    ''' names are returned unchanged. The name must be at least 57 characters long, which the ECKR
    ''' filter ensures.
    ''' </summary>
    Private Function EditExt(ByVal FileName As String) As String
        If FileName.Trim.Substring(55, 2).ToUpper = ".a".ToUpper Then
            EditExt = FileName.Trim.Substring(0, 55) & ".arj"
        Else
            EditExt = FileName
        End If
    End Function

    ''' <summary>
    ''' Shows the name the archive will get, and is rebuilt whenever the number or file date
    ''' changes. The number is padded to three digits, so 7 becomes 007. A ten-character dd.MM.yyyy
    ''' date is rearranged to yyyyMMdd; otherwise the placeholders stay. The two register parts come
    ''' from gBankRegNumber, skipping the character at index 4.
    ''' </summary>
    Private Sub SetARJFileName()
        Dim sNum_F As String
        Dim sDate_F As String

        sNum_F = "ххх"
        sDate_F = "YYYYMMDD"
        If tbNUM_F.Text.Trim.Length > 0 Then
            sNum_F = tbNUM_F.Text.Trim.PadLeft(3, "0"c)
        End If
        If tbDATE_F.Text.Trim.Length = 10 Then
            sDate_F = tbDATE_F.Text.Substring(6, 4) & tbDATE_F.Text.Substring(3, 2) & tbDATE_F.Text.Substring(0, 2)
        End If
        tbFileName.Text = "DCKR_" & gBankRegNumber.Substring(0, 4) & "_" & gBankRegNumber.Substring(5, 4) & "_" & sDate_F & "_" & sNum_F & ".arj"
    End Sub

    ''' <summary>
    ''' Builds the name for archive number intPartCur in the same pattern as SetARJFileName, reading
    ''' the date from tbDATE_F as dd.MM.yyyy. A part number of 12 ends the name in _012.arj.
    ''' </summary>
    Private Function MakeARJFileName(ByVal intPartCur As Integer) As String
        MakeARJFileName = "DCKR_" & gBankRegNumber.Substring(0, 4) & "_" & gBankRegNumber.Substring(5, 4) & "_" & tbDATE_F.Text.Substring(6, 4) & tbDATE_F.Text.Substring(3, 2) & tbDATE_F.Text.Substring(0, 2) & _
               "_" & intPartCur.ToString().Trim().PadLeft(3, "0"c) & ".arj"
    End Function
    ''' <summary>
    ''' Locks every group and the command buttons while archiving runs. SetFormEnabled unlocks the
    ''' same set afterwards.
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
    Private Sub SetFormEnabled()
        GbFile.Enabled = True
        GbContent.Enabled = True
        GbOtv.Enabled = True
        btnMakeFile.Enabled = True
        btnJournal.Enabled = True
        btnClose.Enabled = True
        gbEM.Enabled = True
    End Sub

    ''' <summary>
    ''' Opens the journal modally, then re-reads the next free number and the file list so the form
    ''' reflects any change made in the dialog.
    ''' </summary>
    Private Sub btnJournal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnJournal.Click
        Dim MyFrm4512U_ECKR_JOURNAL As Frm4512U_ECKR_JOURNAL = New Frm4512U_ECKR_JOURNAL
        MyFrm4512U_ECKR_JOURNAL.ShowDialog()
        tbNUM_F.Text = GetNextFreeNUM_F().ToString
        FillGrid_EC(TbFilePathToEM.Text)
    End Sub

    ''' <summary>
    ''' Starts the dialog in the configured default ECKR folder when it exists, ignoring lookup
    ''' errors. A chosen folder replaces the path box and refills the grid at once.
    ''' </summary>
    Private Sub BtnFolderBrowserEM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFolderBrowserEM.Click
        Dim strPath As String
        strPath = gPathToECK4512U_KA_Secret.Trim
        If strPath.Length > 0 Then
            If strPath.Substring(strPath.Length - 1, 1) = "\" Then strPath = strPath.Substring(0, strPath.Length - 1)
            Try
                ' Dir with FileAttribute.Directory returns a non-empty name only when the folder
                ' exists, so the dialog is preset only with an existing path.
                If Dir(strPath, FileAttribute.Directory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = strPath
                End If
            Catch ex As Exception
            End Try
        End If
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            If FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
                TbFilePathToEM.Text = FolderBrowserDialog1.SelectedPath
                FillGrid_EC(TbFilePathToEM.Text)
            End If
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Works like the ECKR folder picker but for the archive target. It starts from the current
    ''' path box and leaves the grid alone.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim strPath As String
        strPath = TbFilePath.Text.Trim
        If strPath.Length > 0 Then
            If strPath.Substring(strPath.Length - 1, 1) = "\" Then strPath = strPath.Substring(0, strPath.Length - 1)
            Try
                If Dir(strPath, FileAttribute.Directory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = strPath
                End If
            Catch ex As Exception
            End Try
        End If
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            If FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
                TbFilePath.Text = FolderBrowserDialog1.SelectedPath
            End If
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Each change to the number is filtered and shown immediately in the archive name.
    ''' </summary>
    Private Sub tbNUM_f_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNUM_F.TextChanged
        FiltrInputNumber(tbNUM_F)
        SetARJFileName()
    End Sub
    ''' <summary>
    ''' Enter moves focus to the next control instead of being handled by the box. The other Enter
    ''' handlers below follow the same pattern.
    ''' </summary>
    Private Sub TxtNUM_Z_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNUM_F.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub TxtDATE_Z_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_F.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbFIO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub TxtDOLGNOST_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDOLGNOST.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter in the phone box jumps back to the number box rather than moving to the next control.
    ''' </summary>
    Private Sub txtTELEFON_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbTELEFON.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbNUM_F.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Leaving the date box formats it and refreshes the archive name, which uses the date only
    ''' once it has ten characters.
    ''' </summary>
    Private Sub TxtDATE_Z_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F.LostFocus
        FormatInputDate(Me.tbDATE_F, True)
        SetARJFileName()
    End Sub

    Private Sub TxtDATE_Z_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F.TextChanged
        FiltrInputDate(tbDATE_F)
    End Sub

    ''' <summary>
    ''' Ticks every row whose file on disk is at most 5242880 bytes and leaves larger or unreadable
    ''' files as they are. The current row is put back afterwards.
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        Dim j As Integer
        Dim intCurrentRow As Integer
        Dim lSize As Long
        intCurrentRow = GridDoc.CurrentRowIndex
        For j = 0 To GridDocCount - 1
            lSize = 0
            If SizeARJ(TbFilePathToEM.Text.Trim() + "\" + DSXml.Tables(0).Rows(j).Item("FileName").ToString().Trim, lSize) Then
                If lSize <= 5242880L Then
                    GridDoc.Item(j, 0) = True
                End If
            End If
        Next
        GridDoc.CurrentRowIndex = intCurrentRow
    End Sub
    ''' <summary>
    ''' Clears every flag without any size check and puts the current row back.
    ''' </summary>
    Private Sub btnUnSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUnSelectAll.Click
        Dim j As Integer
        Dim intCurrentRow As Integer
        intCurrentRow = GridDoc.CurrentRowIndex
        For j = 0 To GridDocCount - 1
            GridDoc.Item(j, 0) = False
        Next
        GridDoc.CurrentRowIndex = intCurrentRow
    End Sub

    Private Sub chkNewDirectory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkNewDirectory.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbNewDirectory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNewDirectory.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Ticking enables the subfolder box and fills it with today's date as dd.MM.yyyy if it is
    ''' empty. Unticking clears it, so an unticked box never keeps a name.
    ''' </summary>
    Private Sub chkNewDirectory_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNewDirectory.CheckedChanged
        tbNewDirectory.Enabled = chkNewDirectory.Checked
        If chkNewDirectory.Checked = True And tbNewDirectory.Text.Trim.Length = 0 Then
            tbNewDirectory.Text = Format(System.DateTime.Now, "dd.MM.yyyy")
        End If
        If chkNewDirectory.Checked = False Then
            tbNewDirectory.Text = ""
        End If

    End Sub

    Private Sub tbNewDirectory_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNewDirectory.TextChanged
        FiltrFileName(tbNewDirectory)

    End Sub

    Private Sub tbDATE_O_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_O.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbDATE_O_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_O.TextChanged
        FiltrInputDate(tbDATE_O)
    End Sub
    Private Sub tbDATE_O_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_O.LostFocus
        FormatInputDate(tbDATE_O, True)
    End Sub

    ''' <summary>
    ''' Clears phone and position, then fills them from the DS_FIO row at the selected index,
    ''' leaving a field empty when its value is DBNull.
    ''' </summary>
    Private Sub cmbFIO_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFIO.SelectedIndexChanged

        Dim i As Integer
        tbTELEFON.Text = ""
        tbDOLGNOST.Text = ""

        i = cmbFIO.SelectedIndex
        If i >= 0 Then
            If Not IsDBNull(DS_FIO.Tables(0).Rows(i).Item("TEL")) Then
                tbTELEFON.Text = DS_FIO.Tables(0).Rows(i).Item("TEL").ToString.Trim
            End If

            If Not IsDBNull(DS_FIO.Tables(0).Rows(i).Item("DOL")) Then
                tbDOLGNOST.Text = DS_FIO.Tables(0).Rows(i).Item("DOL").ToString.Trim
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the month picker with the current date, and an empty result keeps the old text. Focus
    ''' returns to the date box so its LostFocus handler later formats the date and refreshes the
    ''' archive name.
    ''' </summary>
    Private Sub btnMonth_DATE_F_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_F.Click
        Dim MyMonth As FrmMonth
        Dim sDate As String
        sDate = tbDATE_F.Text.Trim
        MyMonth = New FrmMonth(sDate, False)
        MyMonth.ShowDialog()
        tbDATE_F.Text = IIf(MyMonth.sDate.Trim.Length > 0, MyMonth.sDate.Trim, tbDATE_F.Text)
        tbDATE_F.Focus()
    End Sub

    ''' <summary>
    ''' Does the same for the send date, without returning focus to the box.
    ''' </summary>
    Private Sub btnMonth_DATE_O_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_O.Click
        Dim MyMonth As FrmMonth
        Dim sDate As String
        sDate = tbDATE_O.Text.Trim
        MyMonth = New FrmMonth(sDate, False)
        MyMonth.ShowDialog()
        tbDATE_O.Text = IIf(MyMonth.sDate.Trim.Length > 0, MyMonth.sDate.Trim, tbDATE_O.Text)
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        FillGrid_EC(TbFilePathToEM.Text)
    End Sub

    ''' <summary>
    ''' Writes the protocol header: protocol path, current time, ECKR folder, target folder and the
    ''' column headings whose widths match the rows MakeFileARJ prints. Returns 0, or -16 after
    ''' showing an error when writing fails.
    ''' </summary>
    Private Function MakeTitleProtokol(ByVal strNameFileProtokol As String, ByVal intNFileProtokol As Integer, ByVal PathToFiles As String) As Integer
        Try
            Print(intNFileProtokol, "===============================================================================================================" + vbCrLf)
            Print(intNFileProtokol, "Протокол формирования архивных файлов с ЭККР по УК (код вида кредитного договора 5 или 6)" + vbCrLf)
            Print(intNFileProtokol, "===============================================================================================================" + vbCrLf)
            Print(intNFileProtokol, " " + vbCrLf)
            Print(intNFileProtokol, "Файл протокола              : " + strNameFileProtokol + vbCrLf)
            Print(intNFileProtokol, "Дата и время                : " + Format(System.DateTime.Now, "dd.MM.yyyy HH:mm:ss") + vbCrLf)
            Print(intNFileProtokol, "Каталог с ЭККР              : " + TbFilePathToEM.Text.Trim + vbCrLf)
            Print(intNFileProtokol, "Каталог с архивными файлами : " + PathToFiles + vbCrLf)
            Print(intNFileProtokol, " " + vbCrLf)
            Print(intNFileProtokol, "===============================================================================================================" + vbCrLf)
            Print(intNFileProtokol, "I Номер  I                   Имя файла ( ЭККР или УКЭП )                    I       Имя архивного файла       I" + vbCrLf)
            Print(intNFileProtokol, "===============================================================================================================" + vbCrLf)
        Catch exPr As Exception
            BCCAS.Message.Error("Ошибка записи в файл протокола " & strNameFileProtokol & " .", exPr.Message)
            MakeTitleProtokol = -16
            Exit Function
        End Try
        MakeTitleProtokol = 0
    End Function

    ''' <summary>
    ''' Writes the totals: lngCountAll is every entry listed, companions included, and lngCountARJ
    ''' is the number of archives. Returns 0, or -16 after showing an error when writing fails.
    ''' </summary>
    Public Function MakeFootProtokol(ByVal strNameFileProtokol As String, ByVal intNFileProtokol As Integer, ByVal lngCountAll As Long, ByVal lngCountARJ As Long) As Integer
        Try
            Print(intNFileProtokol, "===============================================================================================================" + vbCrLf)
            Print(intNFileProtokol, " " + vbCrLf)
            Print(intNFileProtokol, "Всего обработано файлов ( ЭККР и УКЭП )    : " & lngCountAll & vbCrLf)
            Print(intNFileProtokol, "Всего создано архивных файлов              : " & lngCountARJ & vbCrLf)
            Print(intNFileProtokol, " " + vbCrLf)
        Catch exPr As Exception
            BCCAS.Message.Error("Ошибка записи в файл протокола " & strNameFileProtokol & " .", exPr, "")
            MakeFootProtokol = -16
            Exit Function
        End Try
        MakeFootProtokol = 0
    End Function

    ''' <summary>
    ''' Opens the last protocol in Notepad without taking focus. Before any run it only tells the
    ''' user that a protocol will exist after archiving, and a missing file gets a not-found
    ''' message.
    ''' </summary>
    Private Sub btnProtocol_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnProtocol.Click
        If sFileProtokol.Length = 0 Then
            BCCAS.Message.Information("Файл протокола будет сформирован после формирования архивных файлов.", "", Me.Text)
            Exit Sub
        Else
            Try
                If File.Exists(sFileProtokol) Then
                    ' Quotes around the path keep spaces in it from splitting the Notepad
                    ' argument.
                    Shell("notepad.exe """ & sFileProtokol & """", AppWinStyle.NormalNoFocus)
                Else
                    BCCAS.Message.Information("Файл с протоколом " & sFileProtokol & " не найден.", Me.Text)

                End If
            Catch ex As Exception
                BCCAS.Message.Information("Ошибка при открытии файла " & sFileProtokol & vbCrLf & ex.ToString(), Me.Text)
            End Try
        End If

    End Sub

End Class
