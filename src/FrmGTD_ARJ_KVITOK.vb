' Lists notification files that report whether the bank's archive files were accepted, lets the
' user pick some, records each picked status in the database, and then moves or deletes the
' processed files. Load, the Select and Clear buttons and the folder browser all refill the grid
' through FillGrid. FillGrid scans the folder in TbPath, works out each file's encoding, reads its
' status, filters rows by file date and binds the grid. Saving runs Check, then
' UpdateARJ_BANK_DETAILS, which calls SaveStatus once per chosen row, moves or deletes each saved
' file and calls FillGrid again at the end. TbPath, GridDocCount and intCountSelectKVITOK are the
' state these steps share.
Imports System
Imports System.IO
Imports System.Text
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports BCCAS.Data
Imports BCCAS.Current

Public Class FrmGTD_ARJ_KVITOK
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row count bound by the last FillGrid; SetFormEnabled reads it to decide whether the save
    ''' button may be enabled again.
    ''' </summary>
    Private GridDocCount As Integer = 0
    ''' <summary>
    ''' Number of chosen rows, captured by Check before a save run and used in the progress text and
    ''' the final summary message.
    ''' </summary>
    Private intCountSelectKVITOK As Integer
    Public Shared Priz_Color As Boolean = True

    Private Sub FrmGTD_ARJ_KVITOK_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Legend text for each row colour; the colours themselves are chosen by GetRowColor below.
        Dim dicLegend As New Dictionary(Of Color, String)

        dicLegend.Add(Color.Black, "Уведомление о принятии архивного файла")
        dicLegend.Add(Color.Red, "Уведомление о непринятии архивного файла")
        dicLegend.Add(Color.Green, "Статус архивного файла не определен")
        GridDoc.Legend = dicLegend

        ' The row colour comes from the formatted STATUS_CHECK text: "статус файла не определен"
        ' gives green, "не принят" gives red, and anything else, including "принят" and a null
        ' cell, gives black.
        GridDoc.GetRowColor = _
            Function(index As Integer) As Color
                    If Not IsDBNull(GridDoc.Item("STATUS_CHECK", index).Value) Then
                        If GridDoc.Item("STATUS_CHECK", index).FormattedValue.ToString() = "статус файла не определен" Then
                            Return Color.Green
                        ElseIf GridDoc.Item("STATUS_CHECK", index).FormattedValue.ToString() = "не принят" Then
                            Return Color.Red
                        End If
                    End If
                    Return Color.Black
                End Function

        ' The start folder is read from the shared setting that BtnFolderBrowser_Click writes. If
        ' that setting is empty, the grid is not filled and the buttons keep their designer state.
        TbPath.Text = Common.gPathFromFTS_1459PP_UVED
        If TbPath.Text.Length > 0 Then
            ' One trailing backslash is removed because every file path below is built by
            ' appending "\" and a file name.
            If TbPath.Text.Substring(TbPath.Text.Length - 1, 1) = "\" Then
                TbPath.Text = TbPath.Text.Substring(0, TbPath.Text.Length - 1)
            End If
            ' A missing folder disables Print and Save, so no action can run against a path that
            ' does not exist.
            If Not Directory.Exists(TbPath.Text) Then
                MsgBox("Указан не существующий путь к каталогу с уведомлениями о принятии (непринятии) архивных файлов уполномоченного банка.", MsgBoxStyle.Exclamation, Me.Text)
                btnPrint.Enabled = False
                btnSaveKvitok.Enabled = False
            Else
                FillGrid(TbPath.Text)
            End If
        End If

        ' Checking move mode here raises CheckedChanged whenever the button was not already
        ' checked, and that handler fills in the default folder name.
        rbMoveKVIT.Checked = True

        tbD_REPLY_BEG.Focus()
        Common.SetLabelsBold(Me)
    End Sub


    ' Фиксация в таблице GTD_ARJ_BANK принятия или непринятия архивных файлов уполномоченного банка
    Private Sub btnSaveKvitok_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveKvitok.Click
        Dim iCountNoOK As Integer = 0
        ' When validation fails, nothing is written or moved.
        If Check() = False Then
            Exit Sub
        End If

        ' The groups and buttons are disabled because the save loop calls Application.DoEvents,
        ' which would otherwise let the user click again or close the form in the middle of the
        ' loop.
        SetFormDisabled()
        ' iCountNoOK receives, by reference, the number of notifications whose status was saved.
        ' That number appears in the partial-success message.
        If UpdateARJ_BANK_DETAILS(iCountNoOK) Then
            MsgBox("Приём уведомлений осуществлён успешно.", MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox("Приём уведомлений осуществлён, успешно обработано " _
            + iCountNoOK.ToString + " из " _
            + intCountSelectKVITOK.ToString + " выбранных уведомлений.", MsgBoxStyle.Information, Me.Text)
        End If
        SetFormEnabled()
    End Sub

    ''' <summary>
    ''' Returns True only when at least one row is chosen and, in move mode, a target folder name is
    ''' given. The selection count is stored in intCountSelectKVITOK even when the check fails.
    ''' </summary>
    Private Function Check() As Boolean
        Dim iCountSelect As Integer = GridDoc.ChosenRows.Count
        Check = False

        intCountSelectKVITOK = iCountSelect

        If iCountSelect = 0 Then
            Beep()
            MsgBox("В списке не выбрано ни одно уведомление.", MsgBoxStyle.Exclamation, Me.Text)
            GridDoc.Focus()
            Exit Function
        End If

        ' Only move mode needs a folder name; delete mode removes the file in place.
        If rbMoveKVIT.Checked = True Then
            If tbNewDirectory.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Не указано наименование нового каталога.", MsgBoxStyle.Exclamation, Me.Text)
                tbNewDirectory.Focus()
                Exit Function
            End If
        End If

        Return True
    End Function

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The text passed in was decoded as Windows-1251, so finding the Cyrillic marker "принят"
    ''' means that guess was right. When it is not found, the function returns its default False and
    ''' the caller reopens the file in code page 866. Text containing "не принят" also matches.
    ''' </summary>
    Private Function CheckReadUVED1251(ByVal pText As String) As Boolean
        If pText.IndexOf("принят") >= 0 Or _
           pText.IndexOf("принят:") >= 0 Then
            CheckReadUVED1251 = True
        End If
    End Function


    ''' <summary>
    ''' Rebuilds the grid from the notification files in strDirPath, then applies the date bounds
    ''' typed in tbD_REPLY_BEG and tbD_REPLY_END. Save and Print stay disabled until rows are bound.
    ''' </summary>
    Private Sub FillGrid(ByVal strDirPath As String)

        Dim t As New DataTable
        Dim dv As DataView = t.DefaultView
        Dim strRowFilter As String = ""
        Dim bStatusFound As Boolean = False

        btnSaveKvitok.Enabled = False
        btnPrint.Enabled = False

        GridDocCount = 0


        ' FileCreationTime is typed as DateTime, so the row filter compares dates rather than
        ' strings.
        t.Columns.Add("FileName")
        t.Columns.Add("STATUS_CHECK")
        t.Columns.Add("FileCreationTime", GetType(DateTime))

        If strDirPath.Trim.Length > 0 Then
            Dim Folder As New IO.DirectoryInfo(strDirPath)
            Dim f As IO.FileInfo
            Dim i As Integer = -1
            Dim sStatus As String = ""
            Dim SkipMessage As Boolean = False

            For Each f In Folder.GetFiles
                ' Only files whose trimmed name is exactly 34 characters long and starts with
                ' UVKESDT (in any case) are treated as notifications; all other files are skipped.
                If (f.Name.ToString.Trim.Length = 34) AndAlso (f.Name.ToString.Trim.Substring(0, 7).ToUpper = "UVKESDT") Then

                    Dim FL As IO.StreamReader = Nothing

                    Try
                        Dim strRead As String
                        ' This first full read in 1251 only decides the encoding. The file is then
                        ' reopened so the line loop below starts from the beginning, in the chosen
                        ' encoding.
                        FL = New StreamReader(strDirPath & "\" & f.Name.ToString.Trim, System.Text.Encoding.GetEncoding(1251))

                        strRead = FL.ReadToEnd()

                        FL.Close()

                        If Not CheckReadUVED1251(strRead) Then
                            FL = Nothing
                            FL = New StreamReader(strDirPath & "\" & f.Name.ToString.Trim, System.Text.Encoding.GetEncoding(866))
                        Else
                            FL = Nothing
                            FL = New StreamReader(strDirPath & "\" & f.Name.ToString.Trim, System.Text.Encoding.GetEncoding(1251))
                        End If

                    Catch exc As Exception
                        ' Yes keeps showing these prompts, No hides them for the rest of the scan,
                        ' and Cancel stops the scan. Rows gathered before Cancel are still
                        ' filtered and shown. In every case the unreadable file gets no row.
                        If Not SkipMessage Then
                            Dim result As DialogResult
                            result = MessageBox.Show("Ошибка! Невозможно прочитать файл уведомления" & vbNewLine _
                                & f.Name & vbNewLine _
                                & "Возможно, файл уведомления поврежден." & vbNewLine _
                                & "Продолжить формировать сообщения о неудачных попытках чтения файлов?", Me.Text, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                            If result = DialogResult.Yes Then

                            ElseIf result = DialogResult.No Then
                                SkipMessage = True

                            Else ' cancel
                                If FL IsNot Nothing Then FL.Close()
                                Exit For

                            End If
                        End If
                        If FL IsNot Nothing Then FL.Close()
                        Continue For

                    End Try

                    i = i + 1
                    Dim rown As DataRow = t.NewRow()

                    Dim str1 As String = ""
                    bStatusFound = False

                    ' Every line is read, so when several lines mention "принят", the last one
                    ' decides the status. For example, a line containing "не принят:" gives "не
                    ' принят", and a line containing only "принят" gives "принят".
                    While FL.EndOfStream = False
                        str1 = FL.ReadLine()
                        'Из файла квитка (по двум именам «ответа на принятие ARJ-файла» в кодировках MS-Windows и MS-DOS) извлекается информация об отметке статуса принятия ARJ-файла

                        If str1.IndexOf("принят") >= 0 Or str1.IndexOf("принят:") >= 0 Then
                            bStatusFound = True
                            ' "не принят" is tested inside the outer test because it also contains
                            ' "принят" and would otherwise be reported as accepted.
                            If str1.IndexOf("не принят") >= 0 Or str1.IndexOf("не принят:") >= 0 Then
                                sStatus = "не принят"
                            Else
                                sStatus = "принят"
                            End If

                        End If

                    End While

                    ' A file with no marker line gets the undetermined text. The grid shows it in
                    ' green, and UpdateARJ_BANK_DETAILS stops when such a row is chosen.
                    If Not bStatusFound Then
                        sStatus = "статус файла не определен"

                    End If

                    If sStatus.Trim.Length > 0 Then
                        rown("STATUS_CHECK") = sStatus
                    End If

                    FL.Close()

                    rown("FileName") = f.Name.ToString.Trim

                    ' The creation time is used when its year is 2011 or later; otherwise the last
                    ' write time is stored in the same column.
                    If Year(f.CreationTime) >= 2011 Then
                        rown("FileCreationTime") = f.CreationTime
                    Else
                        rown("FileCreationTime") = f.LastWriteTime
                    End If

                    t.Rows.Add(rown)
                End If
            Next

            ' The begin date is inclusive: rows created on or after its midnight pass.
            If tbD_REPLY_BEG.Text.Trim.Length > 0 Then
                If strRowFilter.Trim.Length > 0 Then
                    strRowFilter = strRowFilter + "and "
                End If
                strRowFilter = strRowFilter & " FileCreationTime >= '" & Common.Convert_DDdotMMdotYYYY_To_Date(tbD_REPLY_BEG.Text.Trim).ToString & "'"
            End If

            If tbD_REPLY_END.Text.Trim.Length > 0 Then
                If strRowFilter.Trim.Length > 0 Then
                    strRowFilter = strRowFilter + "and "
                End If
                ' One day is added to the end date and compared with "<", so a file created at any
                ' time on the end day passes. An end date D becomes FileCreationTime < D+1 at
                ' 00:00.
                strRowFilter = strRowFilter _
                    & " FileCreationTime < '" & Common.Convert_DDdotMMdotYYYY_To_Date(Common.DDdotMMdotYYYY_Plus_N_Day(tbD_REPLY_END.Text.Trim, 1)).ToString & "'"
            End If
        End If

        ' An empty filter keeps every row.
        dv.RowFilter = strRowFilter

        Dim NewDataSet As DataSet = New DataSet()
        NewDataSet.Tables.Add(dv.ToTable())

        ' The filtered copy is bound only when a filter exists; otherwise the full table is bound.
        If strRowFilter.Trim.Length > 0 Then
            GridDoc.UpdateDataSource(NewDataSet.Tables(0))
        Else
            GridDoc.UpdateDataSource(t)
        End If

        ' Save and Print follow the bound row count, and audit-only users then lose Save again
        ' below.
        GridDocCount = GridDoc.RowCount
        If GridDocCount > 0 Then
            btnSaveKvitok.Enabled = True
            btnPrint.Enabled = True
        Else
            btnSaveKvitok.Enabled = False
            btnPrint.Enabled = False
        End If

        ' Пользователю с полномочием «Только просмотр» недоступно нажатие кнопок
        ' 1) «Осуществить приём уведомлений» 
        If BCCAS.Current.User.IsAUDIT Then
            btnSaveKvitok.Enabled = False
        End If

    End Sub


    ''' <summary>
    ''' Processes the chosen rows in order, saving each status through SaveStatus and then moving or
    ''' deleting the file. It returns True only when every attempted row was saved. CountOK is
    ''' incremented by reference, so the caller sees partial progress even when it returns False.
    ''' </summary>
    Private Function UpdateARJ_BANK_DETAILS(ByRef CountOK As Integer) As Boolean
        Dim DS As DataSet
        Dim strKVITOK As String
        Dim STATUS_CHECK As String = ""
        Dim strDirectoryNew As String = ""
        Dim strARJFILENAME As String = ""
        Dim CountView As Short = 0

        DS = New DataSet()

        UpdateARJ_BANK_DETAILS = False
        Cursor.Current = Cursors.WaitCursor
        ' CountView counts the rows attempted, whether or not their save succeeded.
        For I As Integer = 0 To GridDoc.ChosenRows.Count - 1
            CountView = CountView + 1

            strARJFILENAME = GridDoc.ChosenRows(I).Cells("FileName").FormattedValue.ToString.Trim
            strKVITOK = TbPath.Text.Trim & "\" & strARJFILENAME

            ' The grid text becomes the code sent to the database: "не принят" gives 2 and
            ' "принят" gives 1.
            Select Case GridDoc.ChosenRows(I).Cells("STATUS_CHECK").FormattedValue.ToString.Trim
                Case "не принят"
                    STATUS_CHECK = "2"
                Case "принят"
                    STATUS_CHECK = "1"
                Case Else
                    ' An undetermined status jumps to Node_Exit. The remaining chosen rows are not
                    ' processed, and the function returns False.
                    MsgBox("Статус архивного файла """ & GridDoc.ChosenRows(I).Cells("STATUS_CHECK").FormattedValue.ToString.Trim & """ не определен.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    GoTo Node_Exit
            End Select

            ' A file is moved or deleted only after its status is saved. A failed save leaves the
            ' file in place, and the loop goes on to the next row, so that file can be taken again
            ' later.
            If SaveStatus(strKVITOK, STATUS_CHECK) Then
                CountOK = CountOK + 1

                If rbMoveKVIT.Checked Then

                    If tbNewDirectory.Text.Trim.Length > 0 Then
                        ' The target is a subfolder of the notification folder, named by
                        ' tbNewDirectory.
                        strDirectoryNew = TbPath.Text.Trim & "\" & tbNewDirectory.Text.Trim
                        If Not Directory.Exists(strDirectoryNew) Then
                            Try
                                System.IO.Directory.CreateDirectory(strDirectoryNew)
                            Catch ex As Exception
                                UpdateARJ_BANK_DETAILS = False
                                Beep()
                                MsgBox("Ошибка при создании каталога " & vbNewLine & strDirectoryNew + vbCrLf + vbCrLf + ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                GoTo Node_Exit
                            End Try
                        End If
                    End If

                    Try
                        ' Any file of the same name already in the target is deleted first so the
                        ' copy can land. Errors here are ignored, including the case where there
                        ' is nothing to delete.
                        Kill(strDirectoryNew + "\" + strARJFILENAME)
                    Catch ex As Exception

                    End Try

                    Try
                        ' Copy-then-delete stands in for a move. If the delete below fails, the
                        ' file stays in both folders while its status is already saved.
                        FileCopy(strKVITOK, strDirectoryNew + "\" + strARJFILENAME)
                    Catch ex As Exception
                        UpdateARJ_BANK_DETAILS = False
                        Beep()
                        MsgBox("Ошибка при копировании файла уведомления " + vbCrLf + "" + strARJFILENAME + vbCrLf + "из каталога " + TbPath.Text.Trim & vbCrLf & "в каталог   " & strDirectoryNew & vbCrLf + vbCrLf + ex.ToString _
                                , MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        GoTo Node_Exit
                    End Try
                    'удаляем исходный файл уведомления
                    Try
                        Kill(strKVITOK)
                    Catch ex As Exception
                        UpdateARJ_BANK_DETAILS = False
                        Beep()
                        MsgBox("Ошибка при удалении файла уведомления " + vbCrLf + "" + strARJFILENAME + vbCrLf + "из каталога " + TbPath.Text.Trim + vbCrLf + vbCrLf + ex.ToString _
                                , MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        GoTo Node_Exit
                    End Try

                End If

                ' Delete квитка
                If rbDeleteKVIT.Checked Then
                    Try
                        Kill(strKVITOK)
                    Catch ex As Exception
                        UpdateARJ_BANK_DETAILS = False
                        Beep()
                        MsgBox("Ошибка при удалении файла уведомления " + vbCrLf + "" + strARJFILENAME + vbCrLf + "из каталога " + TbPath.Text.Trim + vbCrLf + vbCrLf + ex.ToString _
                                , MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        GoTo Node_Exit
                    End Try
                End If

            End If

            LbToolBar.Text = "Приём уведомлений: обработано " & CountView.ToString & " из " & intCountSelectKVITOK.ToString & " выбранных для приёма уведомлений"

            ' Lets the progress label repaint during a long run; the form's controls were disabled
            ' by the caller beforehand.
            Application.DoEvents()

        Next
        LbToolBar.Text = ""
        Cursor.Current = Cursors.Default

        ' For example, with 5 rows attempted and 4 saved, the result is False, and the caller
        ' reports "4 of 5".
        If CountOK = CountView Then
            UpdateARJ_BANK_DETAILS = True
        End If

        FillGrid(TbPath.Text)
        Exit Function
' Reached on the first undetermined status or file error. The remaining rows are skipped, the
' result stays False, and the grid is still refreshed so moved or deleted files drop out of it.
Node_Exit:
        LbToolBar.Text = ""
        Cursor.Current = Cursors.Default
        FillGrid(TbPath.Text)
    End Function

    Private Function SaveStatus(ByVal sPathToKVITOK As String, ByVal sSTATUS_CHECK As String) As Boolean
        Dim DS As DataSet
        Dim strFileName As String = Path.GetFileNameWithoutExtension(sPathToKVITOK.Trim)

        Dim bytezero(0) As Byte

        SaveStatus = False
        DS = New DataSet()

        If Not File.Exists(sPathToKVITOK) Then
            Beep()
            MsgBox("Указанный файл " + sPathToKVITOK + vbCrLf + " с уведомлением из ФТС не найден.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Function
        Else
            ' The file bytes are sent as @KVIT, so the database gets the notification content and
            ' not only its path.
            Dim FL_from As New FileStream(sPathToKVITOK.Trim, FileMode.OpenOrCreate, FileAccess.Read)
            ReDim bytezero(FL_from.Length - 1)
            Try
                FL_from.Read(bytezero, 0, FL_from.Length)
            Catch exc As IOException
                ' On a read error the database call is skipped, and the function returns False.
                bytezero = Nothing
                MsgBox("Ошибка при чтении файла с уведомлением из ФТС:" & vbCrLf & _
                                  sPathToKVITOK.Trim & vbCrLf & exc.Message & vbCrLf & _
                                  exc.Source.ToString, _
                                  MsgBoxStyle.Exclamation, "Чтение файла с уведомлением из ФТС.")
                GoTo Node_Exit
            Finally
                FL_from.Close()
            End Try
        End If

        Try
            Dim CMD_UPDATE As New SqlCommand

            ' The shared gConString is opened for each call and closed in Finally.
            ' SqlConnection.Open throws if the connection is already open, so it must be closed on
            ' entry.
            gConString.Open()

            CMD_UPDATE.CommandType = CommandType.StoredProcedure
            CMD_UPDATE.CommandText = "GTD_ARJ_BANK_UPDATE"
            CMD_UPDATE.Connection = gConString

            CMD_UPDATE.Parameters.Add(New SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))
            CMD_UPDATE.Parameters.Add(New SqlParameter("@BANK_ID", gBANK_ID))
            ' The archive name is the notification name without extension, with its first two
            ' characters dropped and ".arj" appended. For example, "ABname.txt" gives "name.arj".
            CMD_UPDATE.Parameters.Add(New SqlParameter("@ARJFILENAME", (strFileName.Substring(2, strFileName.Trim.Length - 2) & ".arj")))
            CMD_UPDATE.Parameters.Add(New SqlParameter("@STATUS_CHECK", CInt(sSTATUS_CHECK)))
            CMD_UPDATE.Parameters.Add(New SqlParameter("@KVIT_FILEPATH", sPathToKVITOK))
            CMD_UPDATE.Parameters.Add(New SqlParameter("@KVIT_FILENAME", IO.Path.GetFileName(sPathToKVITOK.Trim)))
            CMD_UPDATE.Parameters.Add(New SqlParameter("@KVIT", bytezero))
            CMD_UPDATE.Parameters.Add(New SqlParameter("@UID", BCCAS.Current.User.UID))
            CMD_UPDATE.ExecuteNonQuery()

            ' 0 means success, 10 reports an error while updating the status, and 15 reports that
            ' the archive file is not in the registration journal. Any other value returns False
            ' without a message.
            Select Case CInt(CMD_UPDATE.Parameters("@RC").Value)
                Case 10
                    MsgBox("Ошибка при обновлении статуса архивного файла." & vbCrLf & "Обработка уведомления " & sPathToKVITOK, MsgBoxStyle.Exclamation, Me.Text)
                    Exit Function

                Case 15
                    MsgBox("Архивный файл не найден в Журнале регистрации." & vbCrLf & "Обработка уведомления " & sPathToKVITOK, MsgBoxStyle.Exclamation, Me.Text)
                    Exit Function

                Case 0
                    SaveStatus = True

            End Select

        Catch ex As Exception
            ' Any exception from opening the connection or running the procedure is shown, and the
            ' function returns False.
            MsgBox("Ошибка при коррекции информации в таблице GTD_ARJ_BANK." & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, Me.Text)
        Finally
            gConString.Close()
        End Try

Node_Exit:
    End Function

    Private Sub SetFormDisabled()
        gbKVITOK.Enabled = False
        GbContent.Enabled = False
        GbUslOtbora.Enabled = False
        GbADDForce.Enabled = False
        btnSaveKvitok.Enabled = False
        btnClose.Enabled = False
    End Sub

    Private Sub SetFormEnabled()
        gbKVITOK.Enabled = True
        GbContent.Enabled = True
        GbUslOtbora.Enabled = True
        GbADDForce.Enabled = True
        ' Save is re-enabled by the same rule FillGrid uses: rows are shown and the user is not
        ' audit-only.
        btnSaveKvitok.Enabled = GridDocCount > 0 AndAlso Not BCCAS.Current.User.IsAUDIT
        btnClose.Enabled = True
    End Sub

    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim strPath As String = TbPath.Text.Trim

        If strPath.Length > 0 Then
            If strPath.Substring(strPath.Length - 1, 1) = "\" Then
                strPath = strPath.Substring(0, strPath.Length - 1)
            End If
            Try
                ' Dir returns an empty string for a folder that does not exist, and any error from
                ' a malformed path is swallowed, so the dialog then opens at its default location.
                If Dir(strPath, FileAttribute.Directory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = strPath
                End If
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If

        If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
            If FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
                TbPath.Text = FolderBrowserDialog1.SelectedPath
                ' The chosen path is passed to VK.SetPath only when Dir finds the folder. The
                ' shared Common value is updated in every case, and Load reads it the next time
                ' the form opens.
                If Dir(TbPath.Text, FileAttribute.Directory).Trim.Length <> 0 Then
                    VK.SetPath(False, "PathFromFTS_1459PP_UVED", TbPath.Text.Trim)
                End If
                Common.gPathFromFTS_1459PP_UVED = TbPath.Text.Trim
                FillGrid(TbPath.Text)
            End If
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Clears both date bounds, then runs the Select handler, which checks the path again and
    ''' refills the grid with no date filter.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
        tbD_REPLY_BEG.Text = ""
        tbD_REPLY_END.Text = ""
        btnSelect_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Requires a non-empty, existing folder. When both dates are given, the begin date must not be
    ''' later than the end, compared through their FormatDateForEqual values.
    ''' </summary>
    Private Function CheckUslOtbora() As Boolean
        CheckUslOtbora = False
        If TbPath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Путь к каталогу с уведомлениями о принятии/непринятии архивных файлов.", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderBrowser.Focus()
            Exit Function
        ElseIf Not Directory.Exists(TbPath.Text.Trim) Then
            Beep()
            MsgBox("Указан не существующий путь к каталогу с уведомлениями о принятии/непринятии архивных файлов.", MsgBoxStyle.Exclamation, Me.Text)
            TbPath.Focus()
            Exit Function
        ElseIf (tbD_REPLY_BEG.Text.Trim.Length <> 0 And tbD_REPLY_END.Text.Trim.Length <> 0 _
                       AndAlso FormatDateForEqual(tbD_REPLY_BEG.Text) > FormatDateForEqual(tbD_REPLY_END.Text)) Then

            Beep()
            MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
            tbD_REPLY_BEG.Focus()
            Exit Function
        End If

        CheckUslOtbora = True
    End Function

    Private Sub btnSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        If CheckUslOtbora() = False Then
            Exit Sub
        End If
        FillGrid(TbPath.Text)
    End Sub

    Private Sub btnMonth_D_REPLY_BEG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_REPLY_BEG.Click
        Dim OldDate As String = tbD_REPLY_BEG.Text.Trim
        Dim frmCalendar As New FrmMonth(OldDate, False)
        frmCalendar.ShowDialog()
        ' If the calendar returns an empty date (for example, when it was closed without a
        ' choice), the previous text is kept.
        tbD_REPLY_BEG.Text = IIf(frmCalendar.sDate.Trim.Length > 0, frmCalendar.sDate.Trim, tbD_REPLY_BEG.Text)
    End Sub

    Private Sub btnMonth_D_REPLY_END_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_REPLY_END.Click
        Dim OldDate As String = tbD_REPLY_END.Text.Trim
        Dim frmCalendar As New FrmMonth(OldDate, False)
        frmCalendar.ShowDialog()
        tbD_REPLY_END.Text = IIf(frmCalendar.sDate.Trim.Length > 0, frmCalendar.sDate.Trim, tbD_REPLY_END.Text)
    End Sub

    ''' <summary>
    ''' Each edit is passed through FiltrInputDate, and LostFocus later formats the text with
    ''' FormatInputDate.
    ''' </summary>
    Private Sub tbD_REPLY_BEG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_REPLY_BEG.TextChanged
        FiltrInputDate(tbD_REPLY_BEG)
    End Sub

    Private Sub tbD_REPLY_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_REPLY_BEG.KeyDown
        ' Enter moves focus to the next control in tab order instead of being treated as a key
        ' press in the box.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_REPLY_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_REPLY_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_REPLY_END_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_REPLY_END.TextChanged
        FiltrInputDate(tbD_REPLY_END)
    End Sub

    Private Sub tbD_REPLY_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_REPLY_BEG.LostFocus
        FormatInputDate(tbD_REPLY_BEG, True)
    End Sub

    Private Sub tbD_REPLY_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_REPLY_END.LostFocus
        FormatInputDate(tbD_REPLY_END, True)
    End Sub

    ''' <summary>
    ''' Shows the content of the current row's file in FrmShow, decoded with the same 1251/866
    ''' detection that FillGrid uses.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim strKVITOK As String

        If GridDoc.CurrentRow.Cells("FileName").FormattedValue.ToString.Trim.Length > 0 Then
            strKVITOK = TbPath.Text.Trim & "\" & GridDoc.CurrentRow.Cells("FileName").FormattedValue.ToString.Trim
            ' The file may have been moved or deleted since the grid was last filled.
            If Not File.Exists(strKVITOK) Then
                Beep()
                MsgBox("Не найден файл " & strKVITOK, MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            Dim FL As IO.StreamReader
            Dim strRead As String
            Try

                FL = New StreamReader(strKVITOK, System.Text.Encoding.GetEncoding(1251))

                strRead = FL.ReadToEnd()

                FL.Close()

                If Not CheckReadUVED1251(strRead) Then
                    FL = Nothing
                    FL = New StreamReader(strKVITOK, System.Text.Encoding.GetEncoding(866))
                Else
                    FL = Nothing
                    FL = New StreamReader(strKVITOK, System.Text.Encoding.GetEncoding(1251))
                End If

                Dim strRead1 As String = FL.ReadToEnd()

                Dim frmKvitok As FrmShow = New FrmShow(strRead1, Me.Name, "")
                FL.Close()
                frmKvitok.ShowDialog()
            Catch ex As Exception
                Common.MsgError("Ошибка чтения информации из файла " & strKVITOK & vbCrLf & ex.ToString, Me.Text)
            End Try

        End If
    End Sub

    Private Sub rbMoveKVIT_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbMoveKVIT.CheckedChanged
        ' In move mode, the folder box defaults to today's date as dd.MM.yyyy. Switching to delete
        ' mode clears and disables it, so Check then skips the folder-name test.
        tbNewDirectory.Enabled = rbMoveKVIT.Checked
        If rbMoveKVIT.Checked And tbNewDirectory.Text.Trim.Length = 0 Then
            tbNewDirectory.Text = Format(Date.Now, "dd.MM.yyyy")
        End If
        If Not rbMoveKVIT.Checked Then
            tbNewDirectory.Text = ""
        End If
    End Sub

    Private Sub tbNewDirectory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNewDirectory.TextChanged
        ' Each edit is passed through FiltrFileName, since the text becomes a folder name under
        ' TbPath.
        FiltrFileName(tbNewDirectory)
    End Sub


    Private Sub DocumentsContextMenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DocumentsContextMenu.Opening
        ' The menu items copy the buttons' enabled state each time the menu opens, so the menu
        ' cannot do more than the buttons allow.
        MnuPrint.Enabled = btnPrint.Enabled
        MnuSaveKvitok.Enabled = btnSaveKvitok.Enabled
    End Sub

    Private Sub DocumentsContextMenu_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles DocumentsContextMenu.ItemClicked

        If TypeOf e.ClickedItem Is ToolStripMenuItem Then
            Dim clickedMenuItem As ToolStripMenuItem = DirectCast(e.ClickedItem, ToolStripMenuItem)
            ' Items with submenus keep the menu open; every other item closes it before its action
            ' runs.
            If clickedMenuItem.HasDropDownItems Then
                ' This item should not close the context menu.
            Else
                ' Any other item closes the context menu.
                DocumentsContextMenu.Hide()
            End If
        Else
            DocumentsContextMenu.Hide()
        End If

        ' Dispatches by item name to PerformClick, so the menu and the buttons share one code
        ' path.
        Select Case e.ClickedItem.Name

            Case MnuPrint.Name

                Me.btnPrint.PerformClick()

            Case MnuSaveKvitok.Name

                Me.btnSaveKvitok.PerformClick()

        End Select

    End Sub

End Class
