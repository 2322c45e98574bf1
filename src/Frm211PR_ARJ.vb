' Packs chosen message ZIP files from a folder into one archive for the current bank and records
' that archive in the database. btnMakeFile_Click drives the flow. check validates the form and,
' through CheckChosenFiles and GetESInfo, drops rows the database rejects. FillFullPathToARJ
' resolves the target folder. MakeFileARJ registers the archive, then AddFilesToArj links each
' file to the new archive id and packs it with ARJ32.EXE via VK.AddFileToArjArchive. If packing
' fails, ARJ_DELETE removes the record again. The grid's chosen rows are shared state: several
' methods read and unchoose them, and FillGrid rebuilds them.
Option Explicit On

Imports BCCAS.Security
Imports ELSANOR.VK

Public Class Frm211PR_ARJ

    ''' <summary>
    ''' Filled by VK.ReadUpolnomB together with cmbFIO; cmbFIO_SelectedIndexChanged reads TEL and
    ''' DOL from its first table by the combo's selected position.
    ''' </summary>
    Dim DS_FIO As New DataSet 'для хранения ФИО

    '++++++++++++++++++++++++++++=
    Private Sub Frm211PR_ARJ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'текущий путь к архивному файлу
        TbFilePath.Text = Common.gPathToFNS211PR_ARJ.Trim
        ' An empty stored setting skips all checks and leaves the box blank for the user to fill.
        If TbFilePath.Text.Length > 0 Then
            ' The trailing backslash is stripped because FillFullPathToARJ and AddFilesToArj
            ' append "\" plus a name themselves; for example C:\ARJ\ becomes C:\ARJ.
            If TbFilePath.Text.Substring(TbFilePath.Text.Length - 1, 1) = "\" Then
                TbFilePath.Text = TbFilePath.Text.Substring(0, TbFilePath.Text.Length - 1)
            End If
            ' A missing folder only informs the user here; check is what actually blocks the run
            ' later.
            If Not IO.Directory.Exists(TbFilePath.Text) Then
                BCCAS.Message.Information("Указан не существующий путь к каталогу с архивными файлами.", Me.Text)
            End If
        End If
        'текущий путь к ЭС
        TbFilePathToEM.Text = Common.gPathToFNS211PR_KA_Secret.Trim
        If TbFilePathToEM.Text.Length > 0 Then
            If TbFilePathToEM.Text.Substring(TbFilePathToEM.Text.Length - 1, 1) = "\" Then
                TbFilePathToEM.Text = TbFilePathToEM.Text.Substring(0, TbFilePathToEM.Text.Length - 1)
            End If
            ' Without an existing source folder there is nothing to list, so the make button stays
            ' off; otherwise the grid is filled from that folder.
            If Not IO.Directory.Exists(TbFilePathToEM.Text) Then
                BCCAS.Message.Information("Указан не существующий путь к каталогу для ЭC, снабжённых кодом аутентификации (КА) и зашифрованных.", Me.Text)
                btnMakeFile.Enabled = False
            Else 'если существует каталог, то заполняем датагрид
                FillGrid(TbFilePathToEM.Text)
            End If
        End If
        ' The send date defaults to today in dd.MM.yyyy, the layout MakeFileARJ later slices by
        ' character position.
        tbDATE_O.Text = Format(BCCAS.Current.Date, "dd.MM.yyyy")

        ' Fills cmbFIO and DS_FIO, which cmbFIO_SelectedIndexChanged later reads by combo
        ' position.
        VK.ReadUpolnomB(cmbFIO, DS_FIO, "FIO", "PR_211")
        ' If the source path was empty or missing, FillGrid was never called; calling it with an
        ' empty path binds an empty table with the expected columns, sets the count to 0 and turns
        ' the make button off.
        If gridDoc.DataSource Is Nothing Then
            FillGrid("")
        End If
        Common.SetLabelsBold(Me)
    End Sub

    '================
    Private Sub chkNewDirectory_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNewDirectory.CheckedChanged
        ' The name box is editable only while the option is on. Turning it on with an empty box
        ' suggests today's date as the folder name. Turning it off clears the box, so
        ' FillFullPathToARJ adds no subfolder.
        tbNewDirectory.Enabled = chkNewDirectory.Checked
        If chkNewDirectory.Checked And tbNewDirectory.Text.Trim.Length = 0 Then
            tbNewDirectory.Text = Format(Date.Now, "dd.MM.yyyy")
        End If
        If Not chkNewDirectory.Checked Then
            tbNewDirectory.Text = ""
        End If
    End Sub

    Private Sub tbNewDirectory_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNewDirectory.KeyDown
        ' Enter moves focus to the next control instead of being handled by the box; the other
        ' KeyDown handlers below repeat this pattern.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbNewDirectory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNewDirectory.TextChanged
        ' The filter runs on every change because this text becomes a folder name under the
        ' archive path.
        Common.FiltrFileName(tbNewDirectory)
    End Sub

    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        ' The dialog starts at the current box value, without its trailing backslash, only when
        ' Dir finds something at that path; any error from Dir is swallowed and the dialog opens
        ' at its default location.
        Dim strDirPath As String = TbFilePath.Text.Trim
        If strDirPath.Length > 0 Then
            If (strDirPath.Substring(strDirPath.Length - 1, 1) = "\") Then
                strDirPath = strDirPath.Substring(0, strDirPath.Length - 1)
            End If
            Try
                If Dir(strDirPath, FileAttribute.Directory).Trim.Length <> 0 Then
                    fbdSelPathToARJ.SelectedPath = strDirPath
                End If
            Catch Ex As Exception
            End Try
        End If
        ' Only a non-empty selection confirmed with OK replaces the path; cancelling keeps the old
        ' value.
        If fbdSelPathToARJ.ShowDialog() = DialogResult.OK Then
            If fbdSelPathToARJ.SelectedPath.Trim.Length > 0 Then
                TbFilePath.Text = fbdSelPathToARJ.SelectedPath
            End If
        End If
        fbdSelPathToARJ.Dispose()
    End Sub

    Private Sub BtnFolderBrowserEM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowserEM.Click
        ' Unlike the archive-folder button, the start point here is the stored setting, not the
        ' current text of TbFilePathToEM.
        Dim strDirPath As String = Common.gPathToFNS211PR_KA_Secret.Trim
        If strDirPath.Length > 0 Then
            If (strDirPath.Substring(strDirPath.Length - 1, 1) = "\") Then
                strDirPath = strDirPath.Substring(0, strDirPath.Length - 1)
            End If
            Try
                If Dir(strDirPath, FileAttribute.Directory).Trim.Length <> 0 Then
                    fbdSelPathToARJ.SelectedPath = strDirPath
                End If
            Catch Ex As Exception
            End Try
        End If
        If fbdSelPathToARJ.ShowDialog() = DialogResult.OK Then
            If fbdSelPathToARJ.SelectedPath.Trim.Length > 0 Then
                TbFilePathToEM.Text = fbdSelPathToARJ.SelectedPath
                ' Picking a new source folder relists its files at once, which also resets the
                ' count label and the make button.
                FillGrid(TbFilePathToEM.Text)
            End If
        End If
        fbdSelPathToARJ.Dispose()
    End Sub

    '=================
    Private Sub FillGrid(ByVal strDirPath As String)
        ' Rebuilds the grid each call as a new DataTable, so earlier choices are lost; an empty
        ' path yields an empty table with the same five columns.
        Dim currFileInfo As IO.FileInfo
        LbCount.Text = ""
        Dim dtGrid As New DataTable
        dtGrid.Columns.Add("FileName", Type.GetType("System.String"))
        dtGrid.Columns.Add("FileCreationTime", Type.GetType("System.DateTime"))
        dtGrid.Columns.Add("FileLastWriteTime", Type.GetType("System.DateTime"))
        dtGrid.Columns.Add("ES_YEAR", Type.GetType("System.String"))
        dtGrid.Columns.Add("ES_ID", Type.GetType("System.String"))

        If strDirPath.Length > 0 Then
            Dim objDirectoryInfo = New IO.DirectoryInfo(strDirPath)
            ' GetFiles lists only the top folder; subfolders are not searched.
            Dim objFileList As IO.FileInfo() = objDirectoryInfo.GetFiles 'получаем список файлов в текущей папке
            ' A file is listed only if its name is exactly 35 characters and its first 11
            ' characters are ZAV1 followed by the seven BIK characters from index 2; with a BIK of
            ' 012345678, for example, the prefix must be ZAV12345678.
            For Each currFileInfo In objFileList
                'длина строки равна 35-ти символам
                If currFileInfo.Name.Length = 35 Then
                    'проверка на файл формата ZAV1<БИК банка>YYYY0ID.ZIP
                    If (currFileInfo.Name.Substring(0, 11) = "ZAV1" + BCCAS.Current.Bank.BIK.Substring(2, 7)) Then
                        Dim newRow As DataRow = dtGrid.NewRow()
                        newRow("FileName") = currFileInfo.Name
                        ' A creation year before 2011 is replaced by the last write time for
                        ' display.
                        If currFileInfo.CreationTime.Year >= 2011 Then
                            newRow("FileCreationTime") = currFileInfo.CreationTime
                        Else
                            newRow("FileCreationTime") = currFileInfo.LastWriteTime
                        End If
                        newRow("FileLastWriteTime") = currFileInfo.LastWriteTime
                        ' The year comes from name positions 16 to 19 and the id from positions 25
                        ' to 30. CInt drops leading zeros, so a segment 000042 is stored as 42,
                        ' the form GetESInfo and PR211_UPDATE_ARJ_ID later receive.
                        newRow("ES_YEAR") = currFileInfo.Name.Substring(16, 4)
                        newRow("ES_ID") = (CInt(currFileInfo.Name.Substring(25, 6))).ToString
                        dtGrid.Rows.Add(newRow)
                    End If
                End If
            Next
        End If
        ' After binding, a CurrentRow of Nothing is how an empty list is detected.
        gridDoc.UpdateDataSource(dtGrid)

        If gridDoc.CurrentRow Is Nothing Then
            LbCount.Text = "0"
            btnMakeFile.Enabled = False
            Exit Sub
        Else
            ' The label shows the current position over the total; row index 0 of 12 rows reads 1
            ' / 12.
            LbCount.Text = (gridDoc.CurrentRow.Index + 1).ToString + " / " + gridDoc.RowCount.ToString
            btnMakeFile.Enabled = True
        End If
    End Sub

    '=================
    Private Sub SetFormDisabled()
        ' Locks every group and button while the archive is built, so inputs and chosen rows
        ' cannot change mid-run; SetFormEnabled unlocks exactly the same set.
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

    '=================
    Private Function CheckChosenFiles() As Boolean
        ' Looks up each chosen row in the database. A row is unchosen when the lookup fails, finds
        ' nothing, finds a different file name, or finds the message already tied to an archive.
        ' File names are gathered per reason into three newline-separated lists. Returns True when
        ' nothing was rejected or the user agrees to continue, so the still-chosen rows are what
        ' gets archived.
        Dim row_index As Integer
        Dim dsES As DataTable
        Dim ESIdent As String = ""
        Dim ESNotExist As String = ""
        Dim ESZipped As String = ""
        Dim strFileName As String = ""

        For Each row_index In gridDoc.ChosenRowsIndex
            ' Year and id are read back from the formatted cell text, so ES_ID must parse as an
            ' integer here.
            dsES = GetESInfo(CStr(gridDoc.Rows(row_index).Cells("ES_YEAR").FormattedValue), CInt(gridDoc.Rows(row_index).Cells("ES_ID").FormattedValue))
            strFileName = CStr(gridDoc.Rows(row_index).Cells("FileName").FormattedValue)
            ' GetESInfo returns Nothing only after it has shown its own error; an empty table
            ' means no such record exists.
            If dsES Is Nothing Then 'При проверке возникла ошибка
                If ESIdent.Length > 0 Then
                    ESIdent = ESIdent + vbCrLf + strFileName
                Else
                    ESIdent = strFileName
                End If
                gridDoc.ChooseRow(row_index, False)
            ElseIf dsES.Rows.Count = 0 Then
                If ESNotExist.Length > 0 Then
                    ESNotExist = ESNotExist + vbCrLf + strFileName
                Else
                    ESNotExist = strFileName
                End If
                gridDoc.ChooseRow(row_index, False)
            ElseIf dsES.Rows(0).Item("ES_FILENAME").ToString <> gridDoc.Rows(row_index).Cells("FileName").FormattedValue.ToString.Substring(0, gridDoc.Rows(row_index).Cells("FileName").FormattedValue.ToString.Length - 4) Then
                If ESNotExist.Length > 0 Then
                    ESNotExist = ESNotExist + vbCrLf + strFileName
                Else
                    ESNotExist = strFileName
                End If
                gridDoc.ChooseRow(row_index, False)
            ElseIf Not IsDBNull(dsES.Rows(0).Item("ARJ_ID")) Then
                If ESZipped.Length > 0 Then
                    ESZipped = ESZipped + vbCrLf + strFileName
                Else
                    ESZipped = strFileName
                End If
                gridDoc.ChooseRow(row_index, False)
            End If
        Next

        ' The question includes only the reasons that have names. IIf returns Object, hence
        ' ToString on each part.
        If ESZipped.Length > 0 Or ESIdent.Length > 0 Or ESNotExist.Length > 0 Then
            If BCCAS.Message.Question("Следующие файлы не могут быть включены в архив по причине:" +
                IIf(ESIdent.Length > 0, vbCr + vbLf + "- ошибки при попытке чтения информации из БД: " + vbCrLf + ESIdent, "").ToString +
                IIf(ESNotExist.Length > 0, vbCr + vbLf + "- отсутствия информации о таком запросе в БД: " + vbCrLf + ESNotExist, "").ToString +
                IIf(ESZipped.Length > 0, vbCr + vbLf + "- включения сообщения в уже созданный архив: " + vbCrLf + ESZipped, "").ToString,
                "Продолжить формирование архивного файла без включения этих сообщений?", True) = Windows.Forms.DialogResult.Yes Then
                CheckChosenFiles = True
            Else
                CheckChosenFiles = False
            End If
        Else
            ' With nothing rejected, no question is asked.
            Return True
        End If
    End Function

    '--------------
    Private Function GetESInfo(ByVal ES_YEAR As String, ByVal ES_ID As Integer) As DataTable
        ' Runs dbo.PR211_SELECT for the current bank, year and id and returns its table. On
        ' failure it shows the error itself and returns Nothing, which CheckChosenFiles reports as
        ' a separate reason.
        Dim cmd As SqlClient.SqlCommand
        cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.PR211_SELECT", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        cmd.Parameters.AddWithValue("@ES_YEAR", ES_YEAR)
        cmd.Parameters.AddWithValue("@ES_ID", ES_ID)

        Dim stat As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If stat.Status = BCCAS.Security.ExecuteCommandStatus.OK Then
            Return stat.DT
        Else
            BCCAS.Message.Error("Произошла ошибка при выполнении хранимой процедуры чтения информации о запросе.", stat.Error, Me.Text)
            Return Nothing
        End If
    End Function

    '------------------------
    Private Function check() As Boolean
        ' Checks run in a fixed order; the first failure shows a message, moves focus to the
        ' relevant control and returns False.
        check = False
        If TbFilePath.Text.Trim.Length = 0 Then
            BCCAS.Message.Information("Отсутствует Путь к архивному файлу.", Me.Text)
            BtnFolderBrowser.Focus()
            Return False
        End If
        If Not IO.Directory.Exists(TbFilePath.Text.Trim) Then
            BCCAS.Message.Information("Указан не существующий путь к архивному файлу.", Me.Text)
            TbFilePath.Focus()
            Return False
        End If
        If chkNewDirectory.Checked = True AndAlso tbNewDirectory.Text.Trim.Length = 0 Then
            BCCAS.Message.Information("Не указано наименование нового каталога.", Me.Text)
            tbNewDirectory.Focus()
            Return False
        End If
        If TbFilePathToEM.Text.Trim.Length = 0 Then
            BCCAS.Message.Information("Отсутствует Путь к каталогу с ЭС.", Me.Text)
            BtnFolderBrowserEM.Focus()
            Return False
        End If
        If Not IO.Directory.Exists(TbFilePathToEM.Text.Trim) Then
            BCCAS.Message.Information("Указан не существующий путь к каталогу с ЭС.", Me.Text)
            BtnFolderBrowserEM.Focus()
            Return False
        End If
        ' Only emptiness is tested here, while MakeFileARJ slices this text by position as
        ' dd.MM.yyyy.
        If tbDATE_O.Text.Length = 0 Then
            BCCAS.Message.Information("Укажите дату отправки файла в ФНС.", Me.Text)
            tbDATE_O.Focus()
            Return False
        End If
        ' CheckChosenFiles may unchoose rows, so the count check must follow it. If every chosen
        ' row was rejected and the user chose to continue, the run stops here with the none-chosen
        ' message.
        If Not CheckChosenFiles() Then
            Return False
        End If
        If gridDoc.ChosenRowCount = 0 Then
            BCCAS.Message.Information("В списке не выбран ни один файл.", Me.Text)
            Return False
        End If
        Return True
    End Function

    '-------------
    Private Function FillFullPathToARJ() As String
        ' Returns the archive folder, with the new subfolder appended when requested, and creates
        ' that subfolder if missing; check has already confirmed the base folder exists. For
        ' example, C:\ARJ with name 05.03.2024 gives C:\ARJ\05.03.2024.
        Dim strFullPathToARJ As String = ""
        'Полный путь к архивному файлу
        strFullPathToARJ = TbFilePath.Text.Trim 'путь к архивному файлу
        If chkNewDirectory.Checked = True And tbNewDirectory.Text.Trim.Length > 0 Then
            strFullPathToARJ = strFullPathToARJ + "\" + tbNewDirectory.Text.Trim
            If Not IO.Directory.Exists(strFullPathToARJ) Then
                IO.Directory.CreateDirectory(strFullPathToARJ)
            End If
        End If
        Return strFullPathToARJ
    End Function

    '--------------
    Private Sub btnMakeFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakeFile.Click
        Dim strFullPathToARJ As String = ""
        ' check may unchoose rows and ask questions; nothing is written until it passes.
        If Not check() Then
            Exit Sub
        End If
        strFullPathToARJ = FillFullPathToARJ()

        Dim strFileName As String
        ' The form stays locked around MakeFileARJ so the chosen rows cannot change while
        ' AddFilesToArj iterates them.
        SetFormDisabled()
        strFileName = MakeFileARJ(strFullPathToARJ)
        ' An empty name means MakeFileARJ failed and has already reported why.
        If strFileName.Length > 0 Then
            BCCAS.Message.Information("Архивный файл " + vbCrLf + strFileName + vbCrLf + "успешно сформирован и записан в каталог " + vbCrLf + strFullPathToARJ + ".", Me.Text)
            'обновляем датагрид
            FillGrid(TbFilePathToEM.Text)
        Else
            BCCAS.Message.Information("Архивный файл не сформирован.", Me.Text)
        End If
        SetFormEnabled()

        ' All choices are cleared after either outcome, so a retry needs a fresh selection.
        gridDoc.ChooseAllRows(False)

        ' Paths are saved to the stored settings only when no setting existed yet; an existing
        ' setting is never overwritten from this form.
        If Common.gPathToFNS211PR_ARJ.Trim.Length = 0 Then
            Common.gPathToFNS211PR_ARJ = TbFilePath.Text.Trim
            VK.SetPath(False, "PathToFNS211PR_ARJ", TbFilePath.Text.Trim)
        End If

        If Common.gPathToFNS211PR_KA_Secret.Trim.Length = 0 Then
            Common.gPathToFNS211PR_KA_Secret = TbFilePathToEM.Text.Trim
            VK.SetPath(False, "PathToFNS211PR_KA_Secret", TbFilePathToEM.Text.Trim)
        End If
    End Sub

    '---------------
    Private Function MakeFileARJ(ByVal sFullPathToARJ As String) As String
        Dim ARJID As Integer = 0
        ' The base name is Z, five BIK characters from index 4, then yyMMdd from the send date;
        ' for 05.03.2024 the date part is 240305. ARJ_INSERT then replaces this name with the name
        ' the procedure returns plus .arj, and that is the file created and reported.
        Dim FileName As String = "Z" + BCCAS.Current.Bank.BIK.Substring(4, 5) + tbDATE_O.Text.Substring(8, 2) + tbDATE_O.Text.Substring(3, 2) + tbDATE_O.Text.Substring(0, 2)
        ' The database record comes first because its id is needed to link each message in
        ' AddFilesToArj.
        If Not ARJ_INSERT(ARJID, FileName, sFullPathToARJ) Then
            Return ""
        End If
        ' On packing failure the record is removed again. ARJ_DELETE's result is not checked, and
        ' an empty name is returned either way.
        If Not AddFilesToArj(sFullPathToARJ + "\" + FileName, ARJID) Then
            ARJ_DELETE(ARJID)
            Return ""
        Else
            Return FileName
        End If
    End Function

    '------------------------------
    Private Function ARJ_INSERT(ByRef ARJ_ID As Integer, ByRef FileName As String, ByVal ArjPath As String) As Boolean
        ' Calls dbo.PR211_ARJ_INSERT; success needs both an OK execution status and a return value
        ' of 0. On success the ByRef ARJ_ID and FileName are overwritten from the output
        ' parameters. A nonzero return shows @ERROR_MSG as a warning.
        Dim cmd As SqlClient.SqlCommand
        cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.PR211_ARJ_INSERT", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        cmd.Parameters.AddWithValue("@FILENAME", FileName)
        cmd.Parameters.AddWithValue("@ARJ_D_CREATE", Common.Convert_DDdotMMdotYYYY_To_Date(tbDATE_O.Text))
        cmd.Parameters.AddWithValue("@ARJ_PATH", ArjPath)
        ' Blank responsible-person fields are sent as DBNull rather than as empty strings.
        cmd.Parameters.AddWithValue("@FIO", IIf(cmbFIO.Text.Trim.Length > 0, cmbFIO.Text, DBNull.Value))
        cmd.Parameters.AddWithValue("@DOLGNOST", IIf(tbDolzh.Text.Trim.Length > 0, tbDolzh.Text, DBNull.Value))
        cmd.Parameters.AddWithValue("@TELEFON", IIf(tbTelefon.Text.Trim.Length > 0, tbTelefon.Text, DBNull.Value))
        cmd.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
        cmd.Parameters.Add("@ARJ_ID", SqlDbType.Int).Direction = ParameterDirection.Output
        cmd.Parameters.Add("@ERROR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
        cmd.Parameters.Add("@ARJ_FILENAME", SqlDbType.VarChar, 300).Direction = ParameterDirection.Output

        Dim stat As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
        If stat.Status = BCCAS.Security.ExecuteCommandStatus.OK Then
            If stat.ReturnValue = 0 Then 'выполнено успешно 
                ARJ_ID = CInt(cmd.Parameters("@ARJ_ID").Value)
                FileName = CStr(cmd.Parameters("@ARJ_FILENAME").Value & ".arj")
                Return True
            Else
                BCCAS.Message.Warning(CStr(cmd.Parameters("@ERROR_MSG").Value), Me.Text)
            End If
        Else
            BCCAS.Message.Error("Произошла ошибка при выполнении хранимой процедуры добавления информации об архиве.", stat.Error, Me.Text)
        End If
        Return False
    End Function

    '-------------------------------
    Private Function ARJ_DELETE(ByVal ARJ_ID As Integer) As Boolean
        ' Removes the archive record by bank and id. An OK status with return value 0 is success;
        ' anything else is shown to the user and returns False.
        Dim cmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PR211_ARJ_DELETE", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        cmd.Parameters.AddWithValue("@ARJ_ID", ARJ_ID)
        Dim stat As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
        If stat.Status = BCCAS.Security.ExecuteCommandStatus.OK Then
            If stat.ReturnValue = 0 Then 'выполнено успешно 
                Return True
            Else
                BCCAS.Message.Warning("Ошибка при удалении информации об архиве.", Me.Text)
            End If
        Else
            BCCAS.Message.Error("Произошла ошибка при выполнении хранимой процедуры удаления информации об архиве.", stat.Error, Me.Text)
        End If
        Return False
    End Function

    '-------------------------------
    Private Function PR211_UPDATE_ARJ_ID(ByVal ES_YEAR As String, ByVal ES_ID As Integer, ByVal ARJ_ID As Integer) As Boolean
        ' Links one message, identified by bank, year and id, to the archive id. Success needs an
        ' OK status and return value 0. Otherwise the procedure's @ERROR_MSG is shown and False
        ' stops AddFilesToArj.
        Dim cmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PR211_UPDATE", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        cmd.Parameters.AddWithValue("@ES_YEAR", ES_YEAR)
        cmd.Parameters.AddWithValue("@ES_ID", ES_ID)
        cmd.Parameters.AddWithValue("@TYPE_UPDATE", 1) 	 'обновление ссылки на архивный файл
        cmd.Parameters.AddWithValue("@ARJ_ID", ARJ_ID)
        cmd.Parameters.Add("@ERROR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output

        Dim stat As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
        If stat.Status = BCCAS.Security.ExecuteCommandStatus.OK Then
            If stat.ReturnValue = 0 Then 'выполнено успешно 
                Return True
            Else
                BCCAS.Message.Warning("Ошибка при обновлении информации ЭС", CStr(cmd.Parameters("@ERROR_MSG").Value), Me.Text)
            End If
        Else
            BCCAS.Message.Error("Произошла ошибка при выполнении хранимой процедуры изменения запроса.", stat.Error, Me.Text)
        End If
        Return False
    End Function

    '---------------
    Private Function AddFilesToArj(ByVal sFullPathToArj As String, ByVal ArjID As Integer) As Boolean
        Dim strZipFileName As String
        Dim CurrentToolBarText As String
        Dim Count As Integer
        Dim TotalCount As Integer
        Dim row_index As Integer

        AddFilesToArj = False
        'проверяем есть исполняемый файл
        Dim sFinalPathArj32EXE As String
        ' The executable path is the application folder plus ARJ32.EXE, with a backslash added
        ' only when the folder lacks one.
        If (Mid(Trim$(Common.gAppBCCASPath), Len(Trim$(Common.gAppBCCASPath)), 1) = "\") Then
            sFinalPathArj32EXE = Common.gAppBCCASPath + "ARJ32.EXE"
        Else
            sFinalPathArj32EXE = Common.gAppBCCASPath + "\ARJ32.EXE"
        End If
        If Not IO.File.Exists(sFinalPathArj32EXE) Then
            BCCAS.Message.Warning("Не найден файл " + sFinalPathArj32EXE, Me.Text)
            Exit Function
        End If

        'проверяем есть ли на диске запоминаемый архивный файл, если есть, то
        'удаляем его
        If IO.File.Exists(sFullPathToArj) Then
            ' A leftover archive with the same name is deleted first, so each run starts a new
            ' file; if it cannot be deleted, the run stops.
            Try
                Kill(sFullPathToArj)
            Catch ex As Exception
                BCCAS.Message.Warning("Ошибка при удалении уже существующего архивного файла " + vbCrLf + sFullPathToArj + vbCrLf + ex.Message, Me.Text)
                Exit Function
            End Try
        End If

        Cursor.Current = Cursors.WaitCursor
        ' The toolbar text is saved so every exit path can restore it along with the cursor.
        CurrentToolBarText = LbToolBar.Text
        Count = 0
        TotalCount = gridDoc.ChosenRowCount()

        ' Rows are processed in ChosenRowsIndex order. For each row the file must exist, the
        ' database link is written, and only then is the file packed.
        For Each row_index In gridDoc.ChosenRowsIndex
            ' Count is incremented before the checks, so it is the 1-based position of the current
            ' row, used in the progress text.
            Count = Count + 1 'количество записанных в архивный файл файлов
            If Not IO.File.Exists(CStr(TbFilePathToEM.Text.Trim + "\" & gridDoc.Rows(row_index).Cells("FileName").FormattedValue)) Then
                BCCAS.Message.Warning(CStr("Не найден файл " & gridDoc.Rows(row_index).Cells("FileName").FormattedValue & vbCrLf & "Архивный файл не сформирован."), Me.Text)
                LbToolBar.Text = CurrentToolBarText
                Cursor.Current = Cursors.Default
                Exit Function
            Else
                strZipFileName = CStr(TbFilePathToEM.Text.Trim + "\" & gridDoc.Rows(row_index).Cells("FileName").FormattedValue)
                If Not PR211_UPDATE_ARJ_ID(CStr(gridDoc.Rows(row_index).Cells("ES_YEAR").FormattedValue), CInt(gridDoc.Rows(row_index).Cells("ES_ID").FormattedValue), ArjID) Then
                    LbToolBar.Text = CurrentToolBarText
                    Cursor.Current = Cursors.Default
                    AddFilesToArj = False
                    Exit Function
                End If

                ' Progress reads like 3 of 10; DoEvents lets the label repaint while the loop is
                ' still running.
                If VK.AddFileToArjArchive(sFullPathToArj, strZipFileName, 0) Then
                    LbToolBar.Text = "Обработано " + Count.ToString + " из " + TotalCount.ToString + " выбранных ЭС"
                    Application.DoEvents()
                Else
                    LbToolBar.Text = CurrentToolBarText
                    Cursor.Current = Cursors.Default
                    ' Only this branch removes the partly built archive file; a delete error is
                    ' ignored because False is returned anyway.
                    Try
                        IO.File.Delete(sFullPathToArj)
                    Catch ex As Exception
                    End Try
                    Return False
                End If
            End If
        Next
        LbToolBar.Text = CurrentToolBarText
        Cursor.Current = Cursors.Default
        Return True 'все файлы удачно помещены в архив
    End Function

    Private Sub tbDATE_O_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_O.KeyDown
        ' Enter advances focus, as in the other input boxes.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbDATE_O_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_O.TextChanged
        ' Input is filtered on every change and formatted when focus leaves, both through Common
        ' helpers.
        Common.FiltrInputDate(tbDATE_O)
    End Sub

    Private Sub tbDATE_O_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_O.LostFocus
        Common.FormatInputDate(tbDATE_O, True)
    End Sub

    Private Sub btnJournal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJournal.Click
        ' Opens the journal modally, so this form waits until it closes.
        Dim frm As New Frm211PR_ARJ_JOURNAL
        frm.ShowDialog()
    End Sub

    Private Sub cmbFIO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbFIO_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFIO.SelectedIndexChanged
        ' Phone and position are cleared first, so a null value or no selection leaves them blank;
        ' values come from DS_FIO rows by the combo's index.
        tbTelefon.Text = ""
        tbDolzh.Text = ""
        If cmbFIO.SelectedIndex >= 0 Then
            If Not IsDBNull(DS_FIO.Tables(0).Rows(cmbFIO.SelectedIndex).Item("TEL")) Then
                tbTelefon.Text = DS_FIO.Tables(0).Rows(cmbFIO.SelectedIndex).Item("TEL").ToString.Trim
            End If
            If Not IsDBNull(DS_FIO.Tables(0).Rows(cmbFIO.SelectedIndex).Item("DOL")) Then
                tbDolzh.Text = DS_FIO.Tables(0).Rows(cmbFIO.SelectedIndex).Item("DOL").ToString.Trim
            End If
        End If
    End Sub

    Private Sub tbDolzh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDolzh.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbTelefon_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbTelefon.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub chkNewDirectory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkNewDirectory.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub gridDoc_CurrentCellChanged(sender As Object, e As EventArgs) Handles gridDoc.CurrentCellChanged
        ' Keeps the position label in step with grid navigation, in the same n / total form
        ' FillGrid sets.
        If gridDoc.CurrentRow Is Nothing Then
            LbCount.Text = "0"
            Exit Sub
        Else
            LbCount.Text = (gridDoc.CurrentRow.Index + 1).ToString + " / " + gridDoc.RowCount.ToString
        End If
    End Sub

End Class
