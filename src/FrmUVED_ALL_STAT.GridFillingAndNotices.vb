' Loads statistical-form records for the current bank into GridDoc through a stored procedure,
' then builds one notice document from a Word template for each chosen row. FillGrid sets
' GridDocCount and turns the preview and make buttons on or off, and MakeUVED_STAT depends on that
' count. MakeUVED_STAT walks the chosen rows and calls MakeUVED_STAT_SELECTED for each one. That
' function, like Preview, copies the template into the temp folder and fills it through
' Set_Find_Replace_StuctArray, ReplaceInWordDocStruct (which share the aStructReplWord array) and
' Set_STAT_Table. It then prints, saves, exports or logs the result as the checkboxes request. The
' shared fields gPathTemplate, gPathTemp and gPathLetters have one trailing backslash stripped
' before file names are joined onto them.
Imports ELSANOR.GLOBAL
Imports System.Data.SqlClient
Imports ClosedXML.Excel
Imports System.Data.OleDb
Imports BCCAS

Partial Public Class FrmUVED_ALL_STAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When pFlagShowMsg is True, the "nothing found" message box is suppressed. The labels and
    ''' GridDocCount are cleared first, so an early return after a query error leaves the count at
    ''' 0, and MakeUVED_STAT then exits at once.
    ''' </summary>
    Private Sub FillGrid(ByVal pFlagShowMsg As Boolean)
        Try
            LbCount.Text = ""
            LbNAMER.Text = ""
            GridDocCount = 0

            Dim _resident_id As Integer = 0
            Dim StatusUved As Short = 0
            ' Index 0 of cmbResidents has no row in DS_Residents behind it, so selection index n
            ' reads row n-1; for example, index 3 reads row 2. Index 0 leaves _resident_id at 0,
            ' which is then sent as DBNull.
            If cmbResidents.SelectedIndex > 0 Then
                _resident_id = CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID"))
            End If

            ' Status indexes 1 and 2 pass through as values 1 and 2; index 0 and any other index
            ' send 0.
            Select Case CmbStatusUved.SelectedIndex
                Case 1
                    StatusUved = 1
                Case 2
                    StatusUved = 2

            End Select

            Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.STAT_ARJ_FTS_DETAILS_SELECT_UVED_ALL_STAT",
                                                                    CommandType.StoredProcedure)
            With cmd.Parameters
                .AddWithValue("@BANK_ID", Current.Bank.ID)
                .AddWithValue("@RESIDENT_ID", IIf(_resident_id > 0, _resident_id, DBNull.Value))
                ' A blank date box sends DBNull; any other text is parsed with the day.month.year
                ' pattern before it is sent.
                .AddWithValue("@D_LOAD_BEG", If(txtD_LOAD_BEG.Text.Trim().Length > 0, BCCAS.Convert.Date.FromString(txtD_LOAD_BEG.Text.Trim(), "dd.MM.yyyy"), DBNull.Value))
                .AddWithValue("@D_LOAD_END", If(txtD_LOAD_END.Text.Trim().Length > 0, BCCAS.Convert.Date.FromString(txtD_LOAD_END.Text.Trim(), "dd.MM.yyyy"), DBNull.Value))
                .AddWithValue("@STATUS_UVED", StatusUved)
                ' Each flag is sent as the string "1" when its box is checked and as DBNull when
                ' it is not, never as "0".
                .AddWithValue("@FLAG_STAT_VBK", If(chkSTATinVBK.Checked = False, DBNull.Value, "1"))
                .AddWithValue("@FLAG_STAT_SPD", If(chkSTATnoSPD.Checked = False, DBNull.Value, "1"))
                .AddWithValue("@PR_REZ", CInt(PR_REZ))
                .AddWithValue("@PR_NOTREZ", CInt(PR_NOTREZ))
                .AddWithValue("@TYPE_B", CInt(TYPE_B))
                .AddWithValue("@TYPE_F", CInt(TYPE_F))
                .AddWithValue("@TYPE_I", CInt(TYPE_I))
                .AddWithValue("@TYPE_P", CInt(TYPE_P))
                .AddWithValue("@TYPE_U", CInt(TYPE_U))
                .AddWithValue("@UID", Current.User.UID)
                ' The report name is trimmed and upper-cased; a blank name sends DBNull.
                .AddWithValue("@REPORT_NAME", IIf(NameReport.Trim.Length > 0, NameReport.Trim.ToUpper, DBNull.Value))
            End With


            ' Any status other than 0 counts as failure: the error is shown and the method returns
            ' with the counters still cleared.
            Dim objResult As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd)
            If (objResult.Status <> 0) Then
                BCCAS.Message.Error("Произошла ошибка при считывании информации из базы данных.", objResult.Error, Text)
                Return
            End If

            'Вывод результатов
            GridDoc.UpdateDataSource(objResult.DT)
            ' GridDocCount is taken from the grid after the new data is bound, so it counts the
            ' rows the grid actually holds.
            GridDocCount = Me.GridDoc.RowCount

            ' The label shows the current position over the total; for example, current row index
            ' 4 of 12 rows gives "5 / 12", and an empty grid gives "0 / 0".
            Me.LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " _
                             & GridDocCount.ToString

            LbNAMER.Text = ""
            If GridDocCount > 0 Then
                LbNAMER.Text = IIf(GridDocCount = 0, "",
                                      IIf(GridDocCount = 0, "",
                                          GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString))
            End If

            If (GridDocCount > 0) Then
                btnPreview.Enabled = True
                btnMake.Enabled = True
            Else
                btnPreview.Enabled = False
                btnMake.Enabled = False
                If pFlagShowMsg = False Then
                    MsgBox("По заданным условиям отбора данных не найдено.",
                                MsgBoxStyle.Information, Me.Text)
                End If
            End If

            ' Audit users can load and preview, but btnMake stays disabled whatever the row count.
            If Current.User.IsAUDIT Then
                btnMake.Enabled = False
            End If

        Catch ex As Exception
            MsgError("Ошибка при отборе статистических форм." & vbNewLine & ex.ToString, Text)
        Finally
            ' gConString is closed on every path, including the early Return after a failed query.
            gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Processes the chosen rows one by one and counts successes and failures; after each failure
    ''' the user may stop the rest of the run.
    ''' </summary>
    Private Sub MakeUVED_STAT()
        If GridDocCount <= 0 Then
            Exit Sub
        End If
        Dim UvedMade As Integer = 0
        Dim UvedNoMade As Integer = 0
        Dim indexOld As Integer = 0
        Dim MsgReportResult As String = ""


        ' The temp folder is checked once here before any row is processed, because each row's
        ' file is first built there.
        If gPathTemp.Trim.Length = 0 Then
            Beep()
            MsgBox("Не найден каталог для временных файлов.",
                           MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End If

        'Индикатор пошел
        LbNAMER.Visible = False
        ProgressBar1.Visible = True
        ProgressBar1.Value = 0
        ProgressBar1.Minimum = 0
        ' The bar's maximum is the number of chosen rows, so the counter label reads "k / n" as
        ' each row starts.
        ProgressBar1.Maximum = GridDoc.ChosenRows.Count

        UvedMade = 0
        UvedNoMade = 0

        'Текущая строка в GridDoc
        indexOld = GridDoc.CurrentRowIndex

        'Выбранные строки в GridDoc
        Dim ChosenRows As List(Of DataGridViewRow) = GridDoc.ChosenRows
        Dim i As Integer = 0
        ' The chosen list is read into ChosenRows before the current row is unchosen.
        GridDoc.ChooseRow(CInt(GridDoc.CurrentRowIndex), False)

        While (i < ChosenRows.Count)
            ProgressBar1.Value = ProgressBar1.Value + 1
            LbCount.Text = ProgressBar1.Value.ToString & " / " & ProgressBar1.Maximum.ToString
            ' DoEvents lets the progress bar and label repaint between rows.
            Application.DoEvents()
            If MakeUVED_STAT_SELECTED(ChosenRows(i).Index) Then
                UvedMade = UvedMade + 1
            Else
                UvedNoMade = UvedNoMade + 1

                ' After a failed row, any answer other than OK ends the loop, and the remaining
                ' chosen rows are left unprocessed and uncounted.
                If MsgBox(Prompt:="Продолжить формирование уведомлений ?", Buttons:=CType(MsgBoxStyle.OkCancel + MsgBoxStyle.Information + MsgBoxStyle.DefaultButton1, MsgBoxStyle), Title:=Me.Text) <> MsgBoxResult.Ok Then
                    Exit While
                End If
            End If
            i = i + 1
        End While
        'Индикатор стоп
        ProgressBar1.Value = 0
        ProgressBar1.Visible = False
        ' After the loop, all rows are unchosen and the current row is restored from indexOld.
        GridDoc.ChooseAllRows(False)
        GridDoc.SetCurrentRow(indexOld)

        LbNAMER.Visible = True
        ' Zero successes reports "not done" whatever the failure count; otherwise the message
        ' gives the success count and adds the failure count only when it is above zero.
        If UvedMade = 0 Then
            MsgReportResult = "Формирование Уведомлений о статистических формах, поступивших из ФТС России не выполнено."
        Else
            MsgReportResult = "Формирование Уведомлений о статистических формах, поступивших из ФТС России выполнено." &
                                 vbNewLine & vbNewLine & "Успешно сформировано уведомлений: " & UvedMade.ToString
            If UvedNoMade > 0 Then
                MsgReportResult = MsgReportResult & vbNewLine & "Не сформировано уведомлений из-за ошибок: " &
                                                      UvedNoMade.ToString
            End If
        End If

        Beep()
        MsgBox(MsgReportResult,
                MsgBoxStyle.Information, Text)

    End Sub
    ''' <summary>
    ''' Returns True only when every step asked for succeeds for the row at intRowIndex. Failures
    ''' found here show their own message; failures returned by the fill, print or log helpers
    ''' return False without a further message from this function.
    ''' </summary>
    Private Function MakeUVED_STAT_SELECTED(ByVal intRowIndex As Integer) As Boolean
        MakeUVED_STAT_SELECTED = False

        Dim strFileNameDocTemplate As String = ""
        Dim strFileNameDocTmp As String = ""
        Dim strFileNameDoc As String = ""
        Dim strFileNameLetter As String = ""

        gPathTemplate = TxtTemplatePath.Text
        ' One trailing backslash is stripped before the template name is appended; for example,
        ' "C:\Tpl\" becomes "C:\Tpl\TEMPLATE_UVED_ALL_STAT.DOC".
        If (gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\") Then
            gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)
        End If
        strFileNameDocTemplate = gPathTemplate & "\" & "TEMPLATE_UVED_ALL_STAT.DOC"

        Try
            If (System.IO.File.Exists(strFileNameDocTemplate) = False) Then
                MakeUVED_STAT_SELECTED = False
                Beep()
                MsgBox("Не найден файл с шаблоном уведомления:" & vbNewLine & strFileNameDocTemplate,
                               MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Function
            End If
        Catch ex As Exception
            MakeUVED_STAT_SELECTED = False
            Beep()
            MsgBox("Ошибка при поиске файла с шаблоном уведомления:" & vbNewLine & strFileNameDocTemplate & vbNewLine & ex.ToString,
                           MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Function
        End Try

        If (gPathTemp.Substring(gPathTemp.Length - 1, 1) = "\") Then
            gPathTemp = gPathTemp.Substring(0, gPathTemp.Length - 1)
        End If

        ' The same name from MakeFileNameUVED is used for the temp copy and later for the copy in
        ' the letters folder.
        strFileNameDocTmp = MakeFileNameUVED(intRowIndex)
        strFileNameDoc = gPathTemp & "\" & strFileNameDocTmp
        ' Any full path longer than 250 characters is cut to its first 250 characters.
        If (strFileNameDoc.Trim.Length > 250) Then
            strFileNameDoc = strFileNameDoc.Substring(0, 250)
        End If

        Try
            ' An existing file at the target is deleted first so that the copy starts fresh; a
            ' failed delete, for example when the file is absent, is ignored.
            FileSystem.Kill(strFileNameDoc)
        Catch ex As Exception

        End Try
        Try
            FileSystem.FileCopy(strFileNameDocTemplate, strFileNameDoc)
        Catch ex As Exception
            MakeUVED_STAT_SELECTED = False
            Beep()
            ' If the copy failed while the target still exists, the file could not be replaced, so
            ' the message warns that it may be open for viewing instead of showing the exception.
            If (System.IO.File.Exists(strFileNameDoc)) Then
                MsgBox("Внимание!" & vbNewLine &
                               "Возможно открыто уведомление на просмотр." & vbNewLine & vbNewLine &
                               "Ошибка при копировании файла шаблона " & vbNewLine & strFileNameDocTemplate & vbNewLine &
                               "в каталог для временных файлов в файл " & vbNewLine & strFileNameDoc,
                              MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Else
                MsgBox("Ошибка при копировании файла шаблона " & vbNewLine & strFileNameDocTemplate & vbNewLine &
                               "в каталог для временных файлов в файл " & vbNewLine & strFileNameDoc & vbNewLine & ex.ToString,
                               MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            End If
            Exit Function
        End Try

        ' This fills aStructReplWord for this row and must run before ReplaceInWordDocStruct,
        ' which applies that array to the temp copy.
        Set_Find_Replace_StuctArray(intRowIndex)

        ' ReplaceInWordDocStruct signals success with 0 and Set_STAT_Table with True; if either
        ' fails, nothing is printed, saved or logged.
        If (ReplaceInWordDocStruct(strFileNameDoc, aStructReplWord, True) = 0) Then
            If (Set_STAT_Table(strFileNameDoc, intRowIndex) = True) Then
                'делаем печать
                If (chkboxToPrint.Checked = True) Then
                    ' A non-zero print result fails the row before any saving or logging.
                    If (PrintWordDoc(strFileNameDoc, True) <> 0) Then
                        MakeUVED_STAT_SELECTED = False
                        Exit Function
                    End If
                End If

                If (chkboxToFile.Checked = True) Then
                    gPathLetters = TxtFilePath.Text
                    If (gPathLetters.Substring(gPathLetters.Length - 1, 1) = "\") Then
                        gPathLetters = gPathLetters.Substring(0, gPathLetters.Length - 1)
                    End If
                    strFileNameLetter = gPathLetters & "\" & strFileNameDocTmp

                    ' The DOC copy is skipped when the letters path equals the temp path, because
                    ' the filled file is already there.
                    If (strFileNameDoc.Trim <> strFileNameLetter.Trim) And (rbtnDOC.Checked) Then
                        Try
                            Try
                                FileSystem.Kill(strFileNameLetter)
                            Catch ex As Exception

                            End Try
                            FileSystem.FileCopy(strFileNameDoc, strFileNameLetter)
                        Catch ex As Exception
                            MakeUVED_STAT_SELECTED = False
                            Beep()
                            MsgBox("Ошибка при копировании из каталога временных файлов файла " & vbNewLine & strFileNameDoc & vbNewLine &
                                        "в каталог для писем и уведомлений в файл " & vbNewLine & strFileNameLetter & vbNewLine & ex.ToString,
                                        MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try
                    End If

                    If (rbtnPDF.Checked = True) Then
                        Dim strTmp As String = strFileNameLetter.Trim
                        ' The PDF name comes from the letter name by swapping ".DOC" for ".PDF";
                        ' for example, NOTE.DOC becomes NOTE.PDF.
                        strTmp = strTmp.Replace(".DOC", ".PDF")
                        ' A failed PDF export shows a message and the row is reported as not
                        ' made, without being logged.
                        If ExportWordDocToPDF(strFileNameDoc, True, strTmp) <> 0 Then
                            MakeUVED_STAT_SELECTED = False
                            MsgBox("Ошибка при копировании из каталога временных файлов файла " & vbNewLine & strFileNameDoc & vbNewLine &
                                    "в каталог для писем и уведомлений в файл " & vbNewLine & strTmp,
                                    MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End If
                    End If
                End If 'If (chkboxToFile.Checked = True)

                If (chkboxToLog.Checked = True) Then
                    ' strFileNameLetter is set only inside the save-to-file branch, so when that
                    ' box is unchecked it is still empty and an empty path is passed to
                    ' WriteToLog.
                    Dim strLogFile As String = strFileNameLetter.Trim
                    If (rbtnPDF.Checked = True) Then
                        strLogFile = strLogFile.Replace(".DOC", ".PDF")
                    End If
                    If WriteToLog(intRowIndex, strLogFile.Trim) = False Then
                        MakeUVED_STAT_SELECTED = False
                        Exit Function
                    End If
                    ' After a successful log write, the row's DATE_MAKE cell is set to the current
                    ' time in the grid itself, without reloading.
                    GridDoc.Rows(intRowIndex).Cells("DATE_MAKE").Value = DateTime.Now
                End If 'If (chkboxToLog.Checked = True)
            Else
                MakeUVED_STAT_SELECTED = False
                Exit Function
            End If 'If (Set_STAT_Table(strFileNameDoc, intRowIndex) = True)
        Else
            MakeUVED_STAT_SELECTED = False
            Exit Function
        End If 'If (ReplaceInWordDocStruct(strFileNameDoc, aStructReplWord, True) = 0)

        Try
            ' The temp copy is deleted only on full success; every earlier exit leaves it in the
            ' temp folder. A DOC saved into the temp folder itself is the notice, so it stays.
            If Not (chkboxToFile.Checked AndAlso rbtnDOC.Checked AndAlso strFileNameDoc.Trim = strFileNameLetter.Trim) Then
                FileSystem.Kill(strFileNameDoc)
            End If
        Catch ex As Exception

        End Try

        ' Reached only after every selected output step has succeeded.
        MakeUVED_STAT_SELECTED = True

    End Function

    ''' <summary>
    ''' SetFormDisabled and SetFormEnabled switch the same four group boxes.
    ''' </summary>
    Private Sub SetFormDisabled()
        GbTuner.Enabled = False
        GbUslOtbora.Enabled = False
        GbContent.Enabled = False
        GBTypeDoing.Enabled = False

    End Sub

    Private Sub SetFormEnabled()
        GbTuner.Enabled = True
        GbUslOtbora.Enabled = True
        GbContent.Enabled = True
        GBTypeDoing.Enabled = True

    End Sub
    ''' <summary>
    ''' Builds the notice for the current row only, in a _Preview subfolder of the temp folder, and
    ''' opens it in a viewer. Unlike MakeUVED_STAT_SELECTED, it does not print, save or log, and it
    ''' leaves the file in place.
    ''' </summary>
    Private Sub Preview()
        If (GridDoc.CurrentRowIndex < 0) Then
            Exit Sub
        End If
        Dim strFileNameDocTemplate As String = ""
        Dim strFileNameDoc As String = ""

        If TxtTemplatePath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указан каталог с шаблонами уведомлений.",
                           MsgBoxStyle.Exclamation, Text)
            BtnFolderTemplateBrowser.Focus()
            Exit Sub
        End If
        gPathTemplate = TxtTemplatePath.Text
        If (gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\") Then
            gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)
        End If
        strFileNameDocTemplate = gPathTemplate & "\" & "TEMPLATE_UVED_ALL_STAT.DOC"
        Try
            If (System.IO.File.Exists(strFileNameDocTemplate) = False) Then
                Beep()
                MsgBox("Не найден файл с шаблоном уведомления:" & vbNewLine & strFileNameDocTemplate,
                               MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End If
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка при поиске файла с шаблоном уведомления:" & vbNewLine & strFileNameDocTemplate & vbNewLine & ex.ToString,
                           MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        If gPathTemp.Trim.Length = 0 Then
            Beep()
            MsgBox("Не найден каталог для временных файлов.",
                           MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End If
        If (gPathTemp.Substring(gPathTemp.Length - 1, 1) = "\") Then
            gPathTemp = gPathTemp.Substring(0, gPathTemp.Length - 1)
        End If

        ' A failure to create the folder is ignored; the Exists check below decides which folder
        ' is used.
        Try
            If (System.IO.Directory.Exists(gPathTemp & "\_Preview") = False) Then
                System.IO.Directory.CreateDirectory(gPathTemp & "\_Preview")
            End If
        Catch ex As Exception

        End Try
        If (System.IO.Directory.Exists(gPathTemp & "\_Preview") = True) Then
            strDirPreview = gPathTemp & "\_Preview"
        End If

        ' strDirPreview is a field, set only when the _Preview folder exists; if it is still
        ' blank, the temp folder itself is used.
        Dim strDirPreviewTmp As String = IIf(strDirPreview.Trim.Length > 0, strDirPreview, gPathTemp)

        strFileNameDoc = MakeFileNameUVED(GridDoc.CurrentRowIndex)
        strFileNameDoc = strDirPreviewTmp & "\" & strFileNameDoc

        Try
            FileSystem.Kill(strFileNameDoc)
        Catch ex As Exception

        End Try

        Try
            FileSystem.FileCopy(strFileNameDocTemplate, strFileNameDoc)
        Catch ex As Exception
            Beep()
            If (System.IO.File.Exists(strFileNameDoc)) Then
                MsgBox("Внимание! Возможно уведомление уже открыто на просмотр." & vbNewLine & vbNewLine &
                               "Ошибка при копировании файла шаблона " & vbNewLine & strFileNameDocTemplate & vbNewLine &
                               "в каталог для временных файлов в файл " & vbNewLine & strFileNameDoc,
                              MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Else
                MsgBox("Ошибка при копировании файла шаблона " & vbNewLine & strFileNameDocTemplate & vbNewLine &
                               "в каталог для временных файлов в файл " & vbNewLine & strFileNameDoc & vbNewLine & ex.ToString,
                               MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            End If
            Exit Sub
        End Try

        Set_Find_Replace_StuctArray(GridDoc.CurrentRowIndex)

        ' The viewer opens only when both fill steps succeed; failures show no message here.
        If (ReplaceInWordDocStruct(strFileNameDoc, aStructReplWord, True) = 0) Then
            If (Set_STAT_Table(strFileNameDoc, GridDoc.CurrentRowIndex) = True) Then
                ShowByViewerFromReestr(strFileNameDoc, Handle, False)
            End If
        End If

    End Sub

End Class
