' Lists notification files from a chosen folder, works out whether each one reports its archive
' file as accepted, not accepted or undetermined, and records the chosen ones in the database.
' FillGrid scans the folder, picks a code page, reads the status and applies the date filter
' before binding the grid. Load, the folder button and the select and clear buttons all lead to
' FillGrid. Saving goes through Check and then UpdateARJ_BANK_DETAILS, which calls SaveStatus for
' each chosen row and then moves or deletes the file as the radio buttons say. After a save the
' grid is rebuilt from the folder, so moved or deleted files drop out of the list.
Imports System.Data.SqlClient
Imports System.IO
Imports System.IO.Directory
Imports System.Text
Imports BCCAS.Data
Imports ELSANOR.Common

Public Class FrmSTAT_ARJ_KVITOK

#Region "Глобальные переменные - константы"
    Public Shared Priz_Color As Boolean = True
#End Region
    ''' <summary>
    ''' Row count after the last FillGrid. SetFormEnabled uses it to decide whether saving can be
    ''' enabled again, so FillGrid must run before the form is re-enabled.
    ''' </summary>
    Private GridDocCount As Integer = 0

    ''' <summary>
    ''' Number of rows chosen when Check last ran. The progress label and the partial-success
    ''' message report against this figure, not the live grid.
    ''' </summary>
    Private intCountSelectKVITOK As Integer

#Region "Разные события формы"
    Private Sub FrmSTAT_ARJ_KVITOK_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        'цвет
        Dim dic As New Dictionary(Of Color, String)
        ' Legend texts for the three row colours. The colour of each row comes from GetRowColor
        ' below.
        dic.Add(Color.Black, "Уведомление о принятии архивного файла")
        dic.Add(Color.Red, "Уведомление о непринятии архивного файла")
        dic.Add(Color.Green, "Статус архивного файла не определен")
        GridDoc.Legend = dic
        ' Colours a row by its formatted status text. The undetermined text gives green and "не
        ' принят" gives red. Anything else falls through to black, including "принят" and a DBNull
        ' status.
        GridDoc.GetRowColor = Function(ByVal index As Integer) As Color
                                  If Not IsDBNull(GridDoc.Rows(index).Cells("STATUS_CHECK").Value) Then
                                      If GridDoc.Rows(index).Cells("STATUS_CHECK").FormattedValue.ToString() = "статус файла не определен" Then
                                          Return Color.Green
                                      ElseIf GridDoc.Rows(index).Cells("STATUS_CHECK").FormattedValue.ToString() = "не принят" Then
                                          Return Color.Red
                                      End If
                                  End If
                                  Return Color.Black
                              End Function

        TbPath.Text = Common.gPathFromFTS_347PP_UVED
        If TbPath.Text.Length > 0 Then
            ' A trailing backslash is stripped because later code builds paths as folder + "\" +
            ' name. With an empty stored path, neither the existence check nor FillGrid runs.
            If TbPath.Text.Substring(TbPath.Text.Length - 1, 1) = "\" Then TbPath.Text = TbPath.Text.Substring(0, TbPath.Text.Length - 1)
            ' A missing folder only disables printing and saving, and the grid stays unfilled.
            If Not Exists(TbPath.Text) Then
                MsgBox("Указан не существующий путь к каталогу с уведомлениями о принятии (непринятии) архивных файлов уполномоченного банка.", MsgBoxStyle.Exclamation, Text)
                btnPrint.Enabled = False
                btnSaveKvitok.Enabled = False
            Else  'заполняем грид
                FillGrid(TbPath.Text)
            End If
        End If

        ' Setting this raises rbMoveKVIT_CheckedChanged. That handler enables the new-folder box
        ' and fills it with today's date when it is blank, so Check passes in the default move
        ' mode.
        rbMoveKVIT.Checked = True

        tbD_REPLY_BEG.Focus()

        'Надписи делаем жирными
        SetLabelsBold(Me)
    End Sub

    Private Sub btnSaveKvitok_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveKvitok.Click
        ' Starts at zero and is increased by reference inside UpdateARJ_BANK_DETAILS. After an
        ' aborted run it still holds the rows saved before the abort.
        Dim iCountOKGrid As Integer = 0
        If Check() Then
            ' Controls stay disabled for the whole run because UpdateARJ_BANK_DETAILS calls
            ' Application.DoEvents. SetFormEnabled runs afterwards whatever the result.
            SetFormDisabled()
            If UpdateARJ_BANK_DETAILS(iCountOKGrid) Then  'успешно обновили информацию (ничего не удалили и не перенесли на ошибках) -- уведомления о неудачах были сформированы сразу, в момент обработки вручную
                MsgBox("Приём уведомлений осуществлён успешно.", MsgBoxStyle.Information, Text)
            Else  'обновление выполнилось, но есть неуспешные обработки и нужно выводить сообщение
                ' Reached both when a row failed in the database and when the run aborted. For
                ' example, with 5 rows chosen, the third failing SaveStatus and the rest
                ' succeeding, the text reports 4 of 5.
                MsgBox("Приём уведомлений осуществлён, успешно обработано " + iCountOKGrid.ToString + " из " + intCountSelectKVITOK.ToString + " выбранных уведомлений.", MsgBoxStyle.Information, Text)
            End If
            SetFormEnabled()
        End If
    End Sub

    ''' <summary>
    ''' Validates before saving and stores the chosen count in intCountSelectKVITOK even when
    ''' validation fails. Move mode also needs a non-blank folder name; other modes need nothing
    ''' more.
    ''' </summary>
    Private Function Check() As Boolean
        Dim iCountSelectKVIT As Integer = GridDoc.ChosenRows.Count
        Check = False
        intCountSelectKVITOK = iCountSelectKVIT
        If iCountSelectKVIT = 0 Then
            Beep()
            MsgBox("В списке не выбрано ни одно уведомление.", MsgBoxStyle.Exclamation, Text)
            GridDoc.Focus()
        ElseIf rbMoveKVIT.Checked = True AndAlso tbNewDirectory.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указано наименование нового каталога.", MsgBoxStyle.Exclamation, Text)
            tbNewDirectory.Focus()
        Else
            Check = True
        End If
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
#End Region

    ''' <summary>
    ''' Picks the code page. The whole text decoded as 1251 is searched for the word, and "не
    ''' принят" also contains it, so both outcomes match. When nothing matches, the function returns
    ''' the default False and callers re-read the file as code page 866.
    ''' </summary>
    Private Function CheckReadUVED1251(ByVal pText As String) As Boolean
        If pText.IndexOf("принят") >= 0 Or pText.IndexOf("принят:") >= 0 Then
            Return True
        End If
    End Function

#Region "Заполнение грида из каталога"
    ''' <summary>
    ''' Rebuilds the grid from scratch on every call. Buttons are disabled first and re-enabled only
    ''' if the bound result has rows. The table holds the file name, the status text and the date
    ''' the filter compares.
    ''' </summary>
    Private Sub FillGrid(ByVal strDirPath As String)
        Dim dt As DataTable = New DataTable
        Dim dv As DataView = dt.DefaultView
        Dim sRowNameFilter As String = ""
        Dim bFoundSubString As Boolean = False
        btnSaveKvitok.Enabled = False
        btnPrint.Enabled = False
        GridDocCount = 0

        dt.Columns.Add("FileName")
        dt.Columns.Add("STATUS_CHECK")
        dt.Columns.Add("FileCreationTime", GetType(DateTime))
        If strDirPath.Trim.Length > 0 Then
            Dim dirInfo As DirectoryInfo = New DirectoryInfo(strDirPath)
            Dim fi As IO.FileInfo
            Dim intCount As Integer = -1
            Dim STATUS_CHECK As String = ""
            Dim bShowError As Boolean = False

            For Each fi In dirInfo.GetFiles
                ' Only files whose trimmed name is exactly 34 characters and starts with UVKESSF,
                ' in any case, count as notifications. Every other file in the folder is ignored.
                If fi.Name.ToString.Trim.Length = 34 Then
                    If fi.Name.ToString.Trim.Substring(0, 7).ToUpper = "UVKESSF" Then
                        Dim sr As StreamReader = Nothing
                        Try
                            ' This first read is only a probe. The file is then opened again with
                            ' the chosen code page, and that second reader is what the line loop
                            ' below consumes.
                            sr = New StreamReader(strDirPath + "\" + fi.Name.ToString.Trim, Encoding.GetEncoding(1251))
                            Dim sAllText As String = sr.ReadToEnd()
                            sr.Close()
                            If CheckReadUVED1251(sAllText) = False Then
                                sr = Nothing
                                sr = New StreamReader(strDirPath + "\" + fi.Name.ToString.Trim, Encoding.GetEncoding(866))
                            Else
                                sr = Nothing
                                sr = New StreamReader(strDirPath + "\" + fi.Name.ToString.Trim, Encoding.GetEncoding(1251))
                            End If
                        Catch ex As Exception
                            ' Yes keeps asking on each further failing file, and No skips later
                            ' failures without asking. Cancel stops the scan, so the grid shows
                            ' only the files read so far. In every case the failing file gets no
                            ' row.
                            If Not bShowError Then
                                Dim DRes As DialogResult = MessageBox.Show("Ошибка! Невозможно прочитать файл уведомления" + vbNewLine + fi.Name + vbNewLine + "Возможно, файл уведомления поврежден." + vbNewLine + "Продолжить формировать сообщения о неудачных попытках чтения файлов?", Text, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                                If DRes = Windows.Forms.DialogResult.Yes Then ' пользователь согласен формировать сообщения счифтении файла уведомления
                                ElseIf DRes = Windows.Forms.DialogResult.No Then ' пользователь не согласен - игнорировать дальнейшие ошибки
                                    bShowError = True
                                Else
                                    If sr IsNot Nothing Then sr.Close()
                                    Exit For
                                End If
                            End If
                            If sr IsNot Nothing Then sr.Close()
                            Continue For
                        End Try
                        intCount = intCount + 1
                        Dim dr As DataRow = dt.NewRow
                        Dim sLstLine As String = ""
                        bFoundSubString = False
                        ' Every line is scanned, and the last line containing the word decides the
                        ' status because a later match overwrites an earlier one. A "не принят"
                        ' line also contains "принят", so the inner test is what separates the
                        ' two.
                        While Not sr.EndOfStream
                            sLstLine = sr.ReadLine()
                            If sLstLine.IndexOf("принят") >= 0 Or sLstLine.IndexOf("принят:") >= 0 Then
                                bFoundSubString = True
                                If sLstLine.IndexOf("не принят") >= 0 Or sLstLine.IndexOf("не принят:") >= 0 Then
                                    STATUS_CHECK = "не принят"
                                Else
                                    STATUS_CHECK = "принят"
                                End If
                            End If
                        End While
                        ' STATUS_CHECK is shared across files, but either a match or this line
                        ' always sets it. A value therefore never carries over from the previous
                        ' file.
                        If bFoundSubString = False Then STATUS_CHECK = "статус файла не определен"
                        If STATUS_CHECK.Trim.Length > 0 Then dr("STATUS_CHECK") = STATUS_CHECK
                        sr.Close()

                        dr("FileName") = fi.Name.ToString.Trim
                        ' Creation times earlier than the year 2011 are replaced by the last write
                        ' time. The resulting date is what the date filter compares against.
                        If fi.CreationTime.Year >= 2011 Then
                            dr("FileCreationTime") = fi.CreationTime
                        Else
                            dr("FileCreationTime") = fi.LastWriteTime
                        End If
                        dt.Rows.Add(dr)
                    End If
                End If
            Next

            If tbD_REPLY_BEG.Text.Trim.Length > 0 Then
                If sRowNameFilter.Trim.Length > 0 Then sRowNameFilter += "and "
                ' The start date is inclusive: files created at or after that day's date value
                ' pass.
                sRowNameFilter = sRowNameFilter + " FileCreationTime >= '" + Convert_DDdotMMdotYYYY_To_Date(tbD_REPLY_BEG.Text.Trim).ToString + "'"
            End If
            If tbD_REPLY_END.Text.Trim.Length > 0 Then
                If sRowNameFilter.Trim.Length > 0 Then sRowNameFilter += "and "
                ' The end date is moved one day forward and compared with <, so files from any
                ' time on the end day pass. For example, an end date D becomes FileCreationTime <
                ' D plus one day.
                sRowNameFilter = sRowNameFilter + " FileCreationTime < '" + Convert_DDdotMMdotYYYY_To_Date(DDdotMMdotYYYY_Plus_N_Day(tbD_REPLY_END.Text.Trim, 1)).ToString + "'"
            End If

        End If  'strDirPAth.Trim.Length<=0

        'Применяем (если были введены условия отбора) фильтр к отобранным значениям
        dv.RowFilter = sRowNameFilter
        Dim dsSort As New DataSet
        ' ToTable copies only the rows the filter lets through. With no filter, the unfiltered
        ' table is bound directly instead.
        dsSort.Tables.Add(dv.ToTable())

        If sRowNameFilter.Trim.Length > 0 Then
            GridDoc.UpdateDataSource(dsSort.Tables(0))
        Else
            GridDoc.UpdateDataSource(dt)
        End If

        ' Audit users may view and print, but the save button is always off for them whatever the
        ' row count.
        GridDocCount = GridDoc.RowCount
        If GridDocCount > 0 Then
            Me.btnSaveKvitok.Enabled = True
            btnPrint.Enabled = True
        Else
            btnSaveKvitok.Enabled = False
            btnPrint.Enabled = False
        End If

        If BCCAS.Current.User.IsAUDIT = True Then
            btnSaveKvitok.Enabled = False
        End If
    End Sub
#End Region  'заполнение грида

#Region "Обновление информации в STAT_ARJ_BANK_DETAILS"
    ''' <summary>
    ''' Processes the chosen rows in order: save the status, then move or delete the file. A
    ''' database failure for a row only skips that row's file handling, and the loop goes on. An
    ''' unknown status or any file error jumps to Node_Exit, leaving earlier rows saved and moved.
    ''' CountOK is added to, not reset, so the caller passes zero.
    ''' </summary>
    Private Function UpdateARJ_BANK_DETAILS(ByRef CountOK As Integer) As Boolean

        Dim ds As New DataSet
        Dim updCom As String = ""
        Dim sFINAL_PATH_Kvitok As String
        Dim iCountChosenRows As Integer
        Dim sFileName As String = ""
        Dim CountProceedFile As Short = 0

        UpdateARJ_BANK_DETAILS = False

        Cursor.Current = Cursors.WaitCursor

        ' ChosenRows is read from the grid as it was before the run. The grid is rebuilt only
        ' after the loop, because refreshing it inside would change the rows being walked.
        For iCountChosenRows = 0 To GridDoc.ChosenRows.Count - 1
            CountProceedFile = CountProceedFile + 1

            sFileName = GridDoc.ChosenRows(iCountChosenRows).Cells("FileName").FormattedValue.ToString.Trim
            sFINAL_PATH_Kvitok = TbPath.Text.Trim + "\" + sFileName

            Dim ActionForDocument As String = GridDoc.ChosenRows(iCountChosenRows).Cells("STATUS_CHECK").FormattedValue.ToString.Trim
            ' Status texts map to database codes: "принят" gives 1 and "не принят" gives 2. Any
            ' other text, including the undefined status, aborts the whole run at that row. Rows
            ' before it stay saved and moved.
            Select Case ActionForDocument
                Case "не принят"
                    updCom = "2"
                Case "принят"
                    updCom = "1"
                Case Else
                    MsgBox("Статус архивного файла """ + GridDoc.ChosenRows(iCountChosenRows).Cells("STATUS_CHECK").FormattedValue.ToString.Trim + """ не определен.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    GoTo Node_Exit
            End Select

            'Сохраняем информацию об изменении статуса архивного файла в ARJ_BANK
            If SaveStatus(sFINAL_PATH_Kvitok, updCom) = True Then
                CountOK += 1

                '-------------------------------------------------------------------------------------------------------
                'Проверяем необходимость переноса
                If rbMoveKVIT.Checked = True Then
                    Dim sNewDirectory As String = ""

                    'Если есть новый каталог - то создаём его при необходимости

                    If tbNewDirectory.Text.Trim.Length > 0 Then
                        ' The new folder is created under the source folder. Check guarantees its
                        ' name is non-blank in move mode.
                        sNewDirectory = TbPath.Text.Trim + "\" + tbNewDirectory.Text.Trim
                        If Not Exists(sNewDirectory) Then
                            Try
                                CreateDirectory(sNewDirectory)
                            Catch ecr As Exception
                                UpdateARJ_BANK_DETAILS = False
                                Beep()
                                MsgBox("Ошибка при создании каталога " + vbCrLf + sNewDirectory + vbCrLf + vbCrLf + ecr.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                GoTo Node_Exit
                            End Try
                        End If
                    End If  'tbNewDirectory.Text.Trim.Length>0
                    'Удаляем файл уведомления, если он уже есть в новом каталоге
                    Try
                        ' Deleting any existing copy first lets FileCopy write the new one. Errors
                        ' here are swallowed, so a missing target does not count as a failure.
                        Kill(sNewDirectory + "\" + sFileName)
                    Catch exdel1 As Exception
                    End Try

                    'Копируем файл уведомления в новый каталог
                    Try
                        ' Copy and then delete, rather than a single move. If the copy fails, the
                        ' source file is untouched. If the delete fails, the file exists in both
                        ' folders and the run stops.
                        FileCopy(sFINAL_PATH_Kvitok, sNewDirectory + "\" + sFileName)
                    Catch exm1 As Exception
                        UpdateARJ_BANK_DETAILS = False
                        Beep()
                        MsgBox("Ошибка при копировании файла уведомления " + vbCrLf + sFileName + vbCrLf + "из каталога " + TbPath.Text.Trim + vbCrLf + "в каталог   " + sNewDirectory + vbCrLf + vbCrLf + exm1.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        GoTo Node_Exit
                    End Try

                    'Удаляем файл уведомления из исходного каталога
                    Try
                        Kill(sFINAL_PATH_Kvitok)
                    Catch exdel2 As Exception
                        UpdateARJ_BANK_DETAILS = False
                        Beep()
                        MsgBox("Ошибка при удалении файла уведомления " + vbCrLf + sFileName + vbCrLf + "из каталога " + TbPath.Text.Trim + vbCrLf + vbCrLf + exdel2.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        GoTo Node_Exit
                    End Try
                End If  'rbMoveKVIT.Checked=True

                '-------------------------------------------------------------------------------------------------------
                'Удалаем файл уведомления, если установлен такой вид действий
                If rbDeleteKVIT.Checked = True Then
                    Try
                        Kill(sFINAL_PATH_Kvitok)
                    Catch exdel3 As Exception
                        UpdateARJ_BANK_DETAILS = False
                        Beep()
                        MsgBox("Ошибка при удалении файла уведомления " + vbCrLf + sFileName + vbCrLf + "из каталога " + TbPath.Text.Trim + vbCrLf + vbCrLf + exdel3.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        GoTo Node_Exit
                    End Try

                End If  'rbDeleteKVIT.Checked=True
            End If


            ' CountProceedFile includes rows that failed SaveStatus, so the label counts attempts,
            ' not successes. DoEvents lets the label repaint during the loop.
            LbToolBar.Text = "Приём уведомлений: обработано " + CountProceedFile.ToString + " из " + intCountSelectKVITOK.ToString + " выбранных для приёма уведомлений"
            Application.DoEvents()

        Next iCountChosenRows  'цикл по отмеченным документам
        LbToolBar.Text = ""


        Cursor.Current = Cursors.Default

        'Обновление успешно, если удачно обработали все выделенные в Grid'е уведомления
        If CountOK = CountProceedFile Then UpdateARJ_BANK_DETAILS = True
        Call FillGrid(TbPath.Text)
        Exit Function
' Returns the initial False. Like the normal path, it clears the label, restores the cursor and
' rebuilds the grid, so files already moved vanish from the list.
Node_Exit:
        LbToolBar.Text = ""
        Cursor.Current = Cursors.Default
        Call FillGrid(TbPath.Text)
    End Function

    ''' <summary>
    ''' Sends one whole notification file to STAT_ARJ_BANK_UPDATE along with its status code, "1" or
    ''' "2" from the caller. Returns True only when the procedure reports 0. Each failure shows its
    ''' own message and returns False, which the caller counts as a non-success.
    ''' </summary>
    Private Function SaveStatus(ByVal sPathToKVITOK As String, _
                                ByVal sSTATUS_CHECK As String) As Boolean

        Dim ds As New DataSet
        Dim fl() As Byte = New Byte() {0}
        Dim sKvitName As String = Path.GetFileNameWithoutExtension(sPathToKVITOK.Trim)

        SaveStatus = False

        ' A file moved or deleted since the grid was filled fails here rather than in the read.
        If File.Exists(sPathToKVITOK) = False Then
            Beep()
            MsgBox("Указанный файл " + sPathToKVITOK + vbNewLine + " с уведомлением из ФТС не найден.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Function
        End If

        Dim f As FileStream = Nothing
        Try
            f = New FileStream(sPathToKVITOK.Trim, FileMode.OpenOrCreate, FileAccess.Read)
            ' VB array bounds are inclusive, so the bound is Length - 1 and a 1000-byte file gives a
            ' 1000-byte buffer, sent in @KVIT.
            ReDim fl(CType(f.Length, Integer) - 1)
            f.Read(fl, 0, f.Length)
        Catch Ex As Exception
            fl = Nothing
            MsgBox("Ошибка при чтении файла с уведомлением из ФТС:" + vbNewLine + sPathToKVITOK.Trim + vbNewLine + Ex.Message + vbNewLine + Ex.Source, MsgBoxStyle.Exclamation, "Чтение файла с уведомлением из ФТС.")
            Exit Function
        Finally
            If f IsNot Nothing Then f.Close()
        End Try

        Try
            ' Uses the shared connection, which must be closed on entry; opening an already open
            ' SqlConnection throws and lands in the catch below. Finally closes it so the next row
            ' can open it again.
            Common.gConString.Open()

            Dim com As SqlCommand = New SqlCommand With {.CommandType = CommandType.StoredProcedure, _
                                                         .CommandText = "STAT_ARJ_BANK_UPDATE", _
                                                         .Connection = Common.gConString}
            com.Parameters.Add(New SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))
            com.Parameters.Add(New SqlParameter("@BANK_ID", Common.gBANK_ID))
            ' The archive name is the notification's base name minus its first two characters,
            ' with .arj appended. For example, a base name XYABC gives ABC.arj.
            com.Parameters.Add(New SqlParameter("@ARJFILENAME", sKvitName.Substring(2, sKvitName.Trim.Length - 2) & ".arj"))
            ' Converts the "1" or "2" code passed in by UpdateARJ_BANK_DETAILS to the integer the
            ' procedure takes.
            com.Parameters.Add(New SqlParameter("@STATUS_CHECK", CType(sSTATUS_CHECK, Integer)))
            com.Parameters.Add(New SqlParameter("@KVIT_FILEPATH", sPathToKVITOK))
            com.Parameters.Add(New SqlParameter("@KVIT_FILENAME", Path.GetFileName(sPathToKVITOK.Trim)))
            com.Parameters.Add(New SqlParameter("@KVIT", fl))
            com.Parameters.Add(New SqlParameter("@UID", BCCAS.Current.User.UID))

            com.ExecuteNonQuery()
            ' Codes 10 and 15 get their own messages. Any other non-zero code leaves the result
            ' False with no message.
            Select Case CType(com.Parameters("@RC").Value, Integer)
                Case 10
                    MsgBox("Ошибка при обновлении статуса архивного файла." & vbNewLine & "Обработка уведомления " & sPathToKVITOK, MsgBoxStyle.Exclamation, Me.Text)
                    Exit Function
                Case 15
                    MsgBox("Архивный файл не найден в Журнале регистрации." & vbNewLine & "Обработка уведомления " & sPathToKVITOK, MsgBoxStyle.Exclamation, Me.Text)
                    Exit Function
                Case 0
                    SaveStatus = True
            End Select

        Catch ex As Exception
            MsgBox("Ошибка при коррекции информации в таблице STAT_ARJ_BANK." & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, Me.Text)
            Exit Function
        Finally
            Common.gConString.Close()
        End Try
    End Function
#End Region  'обновление информации в STAT_ARJ_BANK

#Region "Управление состояниями визуальных элементов"
    ''' <summary>
    ''' Disables every group and the save and close buttons, so DoEvents in the save loop cannot
    ''' start a second run from these controls.
    ''' </summary>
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
        ' Save returns only if the refreshed grid has rows and the user is not an auditor, the
        ' same rules FillGrid applies.
        btnSaveKvitok.Enabled = GridDocCount > 0 AndAlso Not BCCAS.Current.User.IsAUDIT
        btnClose.Enabled = True
    End Sub


#End Region

#Region "NestedFomr"
    Private Sub BtnFolderBrowser_Click(ByVal sender As Object, _
                                       ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim sPath As String = TbPath.Text.Trim
        If sPath.Length > 0 Then
            If sPath.Substring(sPath.Length - 1, 1) = "\" Then
                sPath = sPath.Substring(0, sPath.Length - 1)
            End If
            Try
                ' Preselects the current folder only when Dir finds it as a directory. Dir errors,
                ' for example on a malformed path, are swallowed and the dialog opens without a
                ' preselection.
                If Dir(sPath, FileAttribute.Directory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = sPath
                End If
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If

        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
            TbPath.Text = FolderBrowserDialog1.SelectedPath
            ' The chosen path is passed to VK.SetPath only when Dir confirms it is a directory.
            ' gPathFromFTS_347PP_UVED is updated either way, and the grid is refilled from the new
            ' folder.
            If Dir(TbPath.Text, FileAttribute.Directory).Trim.Length <> 0 Then
                VK.SetPath(False, "PathFromFTS_347PP_UVED", TbPath.Text.Trim)
            End If
            gPathFromFTS_347PP_UVED = TbPath.Text.Trim
            FillGrid(TbPath.Text)
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
        tbD_REPLY_BEG.Text = ""
        tbD_REPLY_END.Text = ""
        ' Clearing both dates and rerunning the selection lists every notification file again,
        ' provided the folder still passes CheckUslOtbora.
        btnSelect_Click(sender, e)

    End Sub

    Private Function CheckUslOtbora() As Boolean
        CheckUslOtbora = False
        If TbPath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Путь к каталогу с уведомлениями о принятии/непринятии архивных файлов.", MsgBoxStyle.Exclamation, Text)
            BtnFolderBrowser.Focus()
        ElseIf Not Directory.Exists(TbPath.Text.Trim) Then
            Beep()
            MsgBox("Указан не существующий путь к каталогу с уведомлениями о принятии/непринятии архивных файлов.", MsgBoxStyle.Exclamation, Text)
            TbPath.Focus()
        ElseIf (tbD_REPLY_BEG.Text.Trim.Length <> 0 And tbD_REPLY_END.Text.Trim.Length <> 0) AndAlso FormatDateForEqual(tbD_REPLY_BEG.Text) > FormatDateForEqual(tbD_REPLY_END.Text) Then
            Beep()
            MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Text)
            tbD_REPLY_BEG.Focus()
        Else
            CheckUslOtbora = True
        End If
    End Function

    Private Sub btnSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        If CheckUslOtbora() Then
            FillGrid(TbPath.Text)
        End If
    End Sub

    Private Sub btnMonth_D_REPLY_BEG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_REPLY_BEG.Click
        Dim sPass As String = tbD_REPLY_BEG.Text.Trim
        Dim F As New FrmMonth(sPass, False)
        F.ShowDialog()
        ' An empty sDate leaves the box's previous text unchanged.
        tbD_REPLY_BEG.Text = IIf(F.sDate.Trim.Length > 0, F.sDate.Trim, tbD_REPLY_BEG.Text)
    End Sub
    Private Sub btnMonth_D_REPLY_END_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_REPLY_END.Click
        Dim sPass As String = tbD_REPLY_END.Text.Trim
        Dim F As New FrmMonth(sPass, False)
        F.ShowDialog()
        tbD_REPLY_END.Text = IIf(F.sDate.Trim.Length > 0, F.sDate.Trim, tbD_REPLY_END.Text)
    End Sub

    Private Sub tbD_REPLY_BEG_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbD_REPLY_BEG.TextChanged
        FiltrInputDate(tbD_REPLY_BEG)
    End Sub
    Private Sub tbD_REPLY_BEG_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles tbD_REPLY_BEG.KeyDown
        ' Enter moves focus to the next control instead of being handled by the box.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbD_REPLY_END_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles tbD_REPLY_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If

    End Sub
    Private Sub tbD_REPLY_END_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbD_REPLY_END.TextChanged
        FiltrInputDate(tbD_REPLY_END)
    End Sub
    Private Sub tbD_REPLY_BEG_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tbD_REPLY_BEG.LostFocus
        FormatInputDate(tbD_REPLY_BEG, True)
    End Sub
    Private Sub tbD_REPLY_END_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tbD_REPLY_END.LostFocus
        FormatInputDate(tbD_REPLY_END, True)
    End Sub

    ''' <summary>
    ''' Shows the current row's file using the same code page probe as FillGrid: decode as 1251, and
    ''' if the word is absent, re-read as 866.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click
        If GridDoc.CurrentRow.Cells("FileName").FormattedValue.ToString.Trim.Length > 0 Then
            Dim sPathKVIT As String = TbPath.Text.Trim + "\" + GridDoc.CurrentRow.Cells("FileName").FormattedValue.ToString.Trim
            If Not File.Exists(sPathKVIT) Then
                Beep()
                MsgBox("Не найден файл " + sPathKVIT, MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            Try
                Dim sr As StreamReader = New StreamReader(sPathKVIT, Encoding.GetEncoding(1251))
                Dim sAllText As String = sr.ReadToEnd()
                sr.Close()
                If CheckReadUVED1251(sAllText) = False Then
                    sr = Nothing
                    sr = New StreamReader(sPathKVIT, Encoding.GetEncoding(866))
                Else
                    sr = Nothing
                    sr = New StreamReader(sPathKVIT, Encoding.GetEncoding(1251))
                End If
                sAllText = sr.ReadToEnd()
                Dim F As New FrmShow(sAllText, Me.Name, "")
                sr.Close()
                F.ShowDialog()
            Catch ex As Exception
                MsgError("Ошибка чтения информации из файла " + sPathKVIT + vbNewLine + ex.ToString, Text)
                Exit Sub
            End Try
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Only move mode needs a folder name. The box is enabled with it and prefilled with today's
    ''' date as dd.MM.yyyy when blank, and it is cleared when another mode is picked.
    ''' </summary>
    Private Sub rbMoveKVIT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMoveKVIT.CheckedChanged
        tbNewDirectory.Enabled = rbMoveKVIT.Checked
        If rbMoveKVIT.Checked = True And tbNewDirectory.Text.Trim.Length = 0 Then
            tbNewDirectory.Text = Format(Date.Now, "dd.MM.yyyy")
        End If
        If rbMoveKVIT.Checked = False Then
            tbNewDirectory.Text = ""
        End If
    End Sub

    Private Sub tbNewDirectory_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNewDirectory.TextChanged
        FiltrFileName(tbNewDirectory)
    End Sub

    Private Sub DocumentsContextMenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DocumentsContextMenu.Opening
        ' Menu items copy the buttons' current enabled state each time the menu opens.
        MnuPrint.Enabled = btnPrint.Enabled
        MnuSaveKvitok.Enabled = btnSaveKvitok.Enabled
    End Sub

    Private Sub DocumentsContextMenu_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles DocumentsContextMenu.ItemClicked
        ' The menu is hidden before dispatch unless the clicked item opens a submenu. The actions
        ' then run through the buttons' own click handlers.
        If Not TypeOf e.ClickedItem Is ToolStripMenuItem OrElse Not TryCast(e.ClickedItem, ToolStripMenuItem).HasDropDownItems Then DocumentsContextMenu.Hide()


        Select Case e.ClickedItem.Name
            Case MnuPrint.Name
                btnPrint.PerformClick()
            Case MnuSaveKvitok.Name
                btnSaveKvitok.PerformClick()
        End Select
    End Sub
End Class
