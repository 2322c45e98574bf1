' Selects records through the stored procedure dbo.PS_SELECT_UVED_ALL_ENDPS and turns grid rows
' into Word letters built from one template file. FillGrid turns the filter controls into
' procedure parameters, loads GridDoc, and sets GridDocCount and the buttons. MakeUVED_ALL_ENDPS
' walks the chosen rows and passes each grid index to MakeUVED_ALL_ENDPS_SELECTED, while Preview
' handles only the current row. Both per-row paths copy the template into a temp folder, fill the
' shared aStructReplWord array through Set_Find_Replace_StuctArray before ReplaceInWordDocStruct
' reads it, and fill tables only after that replacement returned 0. The global paths
' gPathTemplate, gPathTemp and gPathLetters are taken from the text boxes or stripped of a
' trailing backslash before file names are joined to them.
Imports System.IO

Imports BCCAS
Imports BCCAS.Data
Imports BCCAS.Security

Partial Public Class FrmUVED_ALL_ENDPS
    Inherits System.Windows.Forms.Form

#Region " Private Members "

#End Region

#Region " Controls "

#End Region

#Region " Form Procedure s"

    ''' <summary>
    ''' Reloads GridDoc from the filter controls and resets GridDocCount, both labels and the
    ''' preview and make buttons to match the new row count. A caller passing pFlagShowMsg as False
    ''' gets the "nothing found" message box on an empty result; True keeps it silent.
    ''' </summary>
    Private Sub FillGrid(ByVal pFlagShowMsg As Boolean)

        Try
            LbCount.Text = ""
            LbNAMER.Text = ""

            ' Zeroed first so that a failed query or an exception leaves the count at 0 rather
            ' than at the previous result.
            GridDocCount = 0

            Dim intRESIDENT_ID As Integer = 0
            Dim strKodContract As String = ""
            Dim intCHOICE_STATUS_UVED As Short = 0
            Dim intCHOICE_SALDO As Short = 0

            ' Index 0 of cmbResidents means no resident filter, so list entries sit one row after
            ' their DataTable row: SelectedIndex 3 reads Rows(2).
            If cmbResidents.SelectedIndex > 0 Then
                intRESIDENT_ID = CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID"))
            End If

            If cmbKodContract.SelectedIndex > 0 Then
                ' Only the first character of the shown text is sent as @PS_TYPE; index 0 leaves
                ' it empty, which becomes DBNull below.
                strKodContract = Mid(cmbKodContract.Text, 1, 1)
            End If

            ' Indexes 1 and 2 pass through unchanged; index 0 or any other index leaves the value
            ' at 0.
            Select Case CmbStatusUved.SelectedIndex
                Case 1
                    intCHOICE_STATUS_UVED = 1
                Case 2
                    intCHOICE_STATUS_UVED = 2
            End Select

            ' The radio buttons map to @SALDO codes that are not in screen order: All 0, Null 1,
            ' Plus 2, the remaining button 3, NotNull 4. If none of the first four is checked, the
            ' code is 3.
            If rbtnAll.Checked = True Then
                intCHOICE_SALDO = 0
            ElseIf rbtnNull.Checked = True Then
                intCHOICE_SALDO = 1
            ElseIf rbtnNotNull.Checked = True Then
                intCHOICE_SALDO = 4
            ElseIf rbtnPlus.Checked = True Then
                intCHOICE_SALDO = 2
            Else
                intCHOICE_SALDO = 3
            End If

            Dim CmdSql As SqlClient.SqlCommand

            CmdSql = Current.Sql.NewSqlCommand("dbo.PS_SELECT_UVED_ALL_ENDPS", CommandType.StoredProcedure)
            With CmdSql.Parameters
                .AddWithValue("@BANK_ID", Current.Bank.ID)
                ' Each optional filter sends DBNull when it is empty or zero, so the procedure
                ' receives either a value or a null for it.
                .AddWithValue("@RESIDENT_ID", IIf(intRESIDENT_ID > 0, intRESIDENT_ID, DBNull.Value))
                .AddWithValue("@PS_TYPE", If(strKodContract.Trim.Length > 0, strKodContract, DBNull.Value))
                ' Dates must be typed as dd.MM.yyyy. If the parse throws, the Catch below reports
                ' it and the grid keeps its old rows.
                .AddWithValue("@D_BEG", If(txtD_END_BEG.Text.Trim.Length > 0, Convert.Date.FromString(txtD_END_BEG.Text.Trim, "dd.MM.yyyy"), DBNull.Value))
                .AddWithValue("@D_END", If(txtD_END_END_PO.Text.Trim.Length > 0, Convert.Date.FromString(txtD_END_END_PO.Text.Trim, "dd.MM.yyyy"), DBNull.Value))
                .AddWithValue("@STATUS_UVED", intCHOICE_STATUS_UVED)
                .AddWithValue("@SALDO", intCHOICE_SALDO)
                .AddWithValue("@D_CALC", If(txtD_CALC.Text.Trim.Length > 0, Convert.Date.FromString(txtD_CALC.Text.Trim, "dd.MM.yyyy"), DBNull.Value))
                .AddWithValue("@PR_REZ", CInt(PR_REZ))
                .AddWithValue("@PR_NOTREZ", CInt(PR_NOTREZ))
                .AddWithValue("@TYPE_B", CInt(TYPE_B))
                .AddWithValue("@TYPE_F", CInt(TYPE_F))
                .AddWithValue("@TYPE_I", CInt(TYPE_I))
                .AddWithValue("@TYPE_P", CInt(TYPE_P))
                .AddWithValue("@TYPE_U", CInt(TYPE_U))
                .AddWithValue("@UID", Current.User.UID)
                ' A report name is trimmed and upper-cased; a blank one is sent as DBNull.
                .AddWithValue("@REPORT_NAME", IIf(NameReport.Trim.Length > 0, NameReport.Trim.ToUpper, DBNull.Value))
            End With

            Dim queryInfo As ExecuteQueryInfo = Sql.ExecuteQuery(CmdSql)

            ' A true Status is treated as a failed read: an error is shown and the grid is left as
            ' it was, apart from the count and labels already cleared.
            If queryInfo.Status Then
                Message.Error("Произошла ошибка при считывании информации из базы данных.", queryInfo.Error, Text)
                Return
            End If

            GridDoc.UpdateDataSource(queryInfo.DT)
            GridDocCount = GridDoc.RowCount
            ' Shows the 1-based current row over the total; with 5 rows and the first row current
            ' this gives "1 / 5", and with no rows "0 / 0".
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString

            LbNAMER.Text = ""
            If GridDocCount > 0 Then
                LbNAMER.Text = IIf(GridDocCount = 0, "", IIf(GridDocCount = 0, "", GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString))
            End If

            If GridDocCount > 0 Then
                btnPreview.Enabled = True
                btnMake.Enabled = True
            Else
                btnPreview.Enabled = False
                btnMake.Enabled = False
                If pFlagShowMsg = False Then
                    MsgBox("По заданным условиям отбора данных не найдено.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Text)
                End If
            End If

            ' Audit users can preview but never make letters, even when rows were found.
            If Current.User.IsAUDIT Then
                btnMake.Enabled = False
            End If

        Catch ex As Exception
            MsgError("Ошибка при отборе Клиентов." & vbNewLine & ex.ToString, Text)
        Finally
            ' Runs on every exit path, including the early Return after a failed query.
            gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Builds one letter for each chosen row and then reports success and error counts. It does
    ''' nothing when GridDocCount is 0, and it stops before touching the UI when no temp folder is
    ''' set.
    ''' </summary>
    Private Sub MakeUVED_ALL_ENDPS()

        If GridDocCount > 0 Then

            Dim intAllCount As Integer = 0
            Dim intSuccessCount As Integer = 0
            Dim intErrorCount As Integer = 0

            Dim strMsg As String = ""

            If gPathTemp.Trim.Length = 0 Then
                Beep()
                MsgBox("Не найден каталог для временных файлов.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Return
            End If

            LbNAMER.Visible = False

            ProgressBar1.Visible = True
            ProgressBar1.Value = 0
            ProgressBar1.Minimum = 0
            ' The bar runs from 0 to the number of chosen rows, and each row adds one, so LbCount
            ' shows progress such as "3 / 10".
            ProgressBar1.Maximum = GridDoc.ChosenRows.Count

            intAllCount = 0
            intErrorCount = 0
            intSuccessCount = 0

            Dim recDGV As Integer
            ' The current row is remembered so that it can be restored after the loop clears every
            ' row choice.
            recDGV = GridDoc.CurrentRowIndex()

            ' The chosen rows are taken before the current row is un-chosen on the next line, and
            ' the loop then walks dgvr by position.
            Dim dgvr As List(Of DataGridViewRow)
            dgvr = GridDoc.ChosenRows

            GridDoc.ChooseRow(GridDoc.CurrentRowIndex, False)

            For chsRows As Integer = 0 To dgvr.Count - 1
                ProgressBar1.Value = ProgressBar1.Value + 1
                LbCount.Text = ProgressBar1.Value.ToString & " / " & ProgressBar1.Maximum.ToString
                ' Lets the progress bar and counter repaint between rows while the loop keeps the
                ' UI thread busy.
                Application.DoEvents()

                Dim sRes As Boolean

                ' Each row is handled by its grid index, so the worker reads that row's cells and
                ' can write its DATE_MAKE cell.
                sRes = MakeUVED_ALL_ENDPS_SELECTED(dgvr.Item(chsRows).Index)

                If sRes = True Then
                    intSuccessCount += 1
                Else
                    intErrorCount += 1

                    ' Every failure asks whether to go on; answering Cancel leaves the remaining
                    ' chosen rows unprocessed, and they are not counted as errors.
                    Dim ANSVER1 As MsgBoxResult = MsgBox("Продолжить формирование писем ?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Information, Text)

                    If ANSVER1 <> MsgBoxResult.Ok Then
                        Exit For
                    End If
                End If
            Next chsRows

            ProgressBar1.Value = 0
            ProgressBar1.Visible = False
            ' After the loop, all row choices are cleared whether the loop finished or was
            ' cancelled.
            GridDoc.ChooseAllRows(False)

            GridDoc.SetCurrentRow(recDGV)

            LbNAMER.Visible = True

            ' Any success at all, even with errors, counts as done; the error count is added to
            ' the message only when it is above zero.
            If intSuccessCount = 0 Then
                strMsg = "Формирование Писем с информацией об истекших УК не выполнено."
            Else
                strMsg = "Формирование Писем с информацией об истекших УК выполнено." & vbNewLine & vbNewLine & _
                         "Успешно сформировано писем: " & intSuccessCount.ToString

                If intErrorCount > 0 Then
                    strMsg = strMsg & vbNewLine & _
                             "Не сформировано писем из-за ошибок: " & intErrorCount.ToString
                End If
            End If

            Beep()
            MsgBox(strMsg, MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, Text)

        End If

    End Sub

    ''' <summary>
    ''' Turns one grid row into a letter. Steps: template check, copy into gPathTemp, placeholder
    ''' replacement, table fill, then optional print, save to TxtFilePath, log entry, and removal of
    ''' the temp copy. Returns True only when every enabled step succeeds; any failure returns False
    ''' at once, and earlier failures leave the temp copy in place.
    ''' </summary>
    Private Function MakeUVED_ALL_ENDPS_SELECTED(ByVal intRowIndex As Integer) As Boolean

        MakeUVED_ALL_ENDPS_SELECTED = False

        Dim strWordFileTemplate As String = ""
        Dim strWordFileTemp As String = ""
        Dim strWordFileTempNew As String = ""
        Dim strWordFileLetters As String = ""

        gPathTemplate = TxtTemplatePath.Text
        ' A single trailing backslash is stripped so that the "\" added when joining never
        ' doubles; the same step is repeated for gPathTemp and gPathLetters.
        If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then
            gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)
        End If

        strWordFileTemplate = gPathTemplate & "\" & "TEMPLATE_UVED_ALL_ENDPS_181I.DOC"
        Try
            If File.Exists(strWordFileTemplate) = False Then
                MakeUVED_ALL_ENDPS_SELECTED = False
                Beep()
                MsgBox("Не найден файл с шаблоном письма:" & vbNewLine & strWordFileTemplate, MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Function
            End If
        Catch ex As Exception
            MakeUVED_ALL_ENDPS_SELECTED = False
            Beep()
            MsgBox("Ошибка при поиске файла с шаблоном письма:" & vbNewLine & strWordFileTemplate & vbNewLine & ex.ToString, MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Function
        End Try

        'Предварительные действия
        If gPathTemp.Substring(gPathTemp.Length - 1, 1) = "\" Then
            gPathTemp = gPathTemp.Substring(0, gPathTemp.Length - 1)
        End If

        strWordFileTemp = MakeFileNameUVED(intRowIndex)
        strWordFileTempNew = gPathTemp & "\" & strWordFileTemp
        ' Paths longer than 250 characters keep only their first 250, so a 260-character path
        ' loses its last 10 characters.
        If strWordFileTempNew.Trim.Length > 250 Then
            strWordFileTempNew = strWordFileTempNew.Substring(0, 250)
        End If

        Try
            ' FileCopy overwrites an existing temp file. If it fails while the target already
            ' exists, the message suggests the letter is open for viewing instead of showing the
            ' exception.
            FileCopy(strWordFileTemplate, strWordFileTempNew)
        Catch ex As Exception
            MakeUVED_ALL_ENDPS_SELECTED = False
            Beep()
            If File.Exists(strWordFileTempNew) = True Then
                MsgBox("Внимание!" & vbNewLine & _
                       "Возможно открыто письмо на просмотр." & vbNewLine & vbNewLine & _
                       "Ошибка при копировании файла шаблона " & vbNewLine & _
                       strWordFileTemplate & vbNewLine & "в каталог для временных файлов в файл " & vbNewLine & strWordFileTempNew, _
                       MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Else
                MsgBox("Ошибка при копировании файла шаблона " & vbNewLine & _
                       strWordFileTemplate & vbNewLine & "в каталог для временных файлов в файл " & vbNewLine & strWordFileTempNew & vbNewLine & ex.ToString, _
                       MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            End If
            Exit Function
        End Try

        Dim iFlagErrorWord1 As Integer
        Dim iFlagErrorWord2 As Integer

        'Заполнение структуры замены
        Set_Find_Replace_StuctArray(intRowIndex)

        ' Set to 0 so that a failed replacement, which skips the table fill, is judged by
        ' iFlagErrorWord1 alone.
        iFlagErrorWord2 = 0
        ' aStructReplWord was just refilled for this row; a result of 0 means success, and only
        ' then are the tables filled.
        iFlagErrorWord1 = ReplaceInWordDocStruct(strWordFileTempNew, aStructReplWord, True)

        If iFlagErrorWord1 = 0 Then
            'Заполнение структуры таблиц
            Set_Find_FillTable_StuctArray(intRowIndex)
            ' Like the replace step, this is handed the temp copy and counts 0 as success.
            iFlagErrorWord2 = FillTableInWordDoc(strWordFileTempNew, aStructFillTableWord, True)
        End If

        If iFlagErrorWord1 = 0 And iFlagErrorWord2 = 0 Then

            If chkboxToPrint.Checked = True Then
                ' A print error stops the row before it is saved or logged.
                If PrintWordDoc(strWordFileTempNew, True) <> 0 Then
                    MakeUVED_ALL_ENDPS_SELECTED = False
                    Exit Function
                End If
            End If

            If chkboxToFile.Checked = True Then
                ' The letters folder is re-read from TxtFilePath for every row.
                gPathLetters = TxtFilePath.Text
                If gPathLetters.Substring(gPathLetters.Length - 1, 1) = "\" Then
                    gPathLetters = gPathLetters.Substring(0, gPathLetters.Length - 1)
                End If
                strWordFileLetters = gPathLetters & "\" & strWordFileTemp
                ' A DOC copy is needed only when the letters folder differs from the temp folder;
                ' when both paths match, the temp file already is the letter.
                If strWordFileTempNew.Trim <> strWordFileLetters.Trim And rbtnDOC.Checked = True Then
                    Try
                        '-------------------------------------------
                        Try
                            ' Any earlier letter with the same name is removed first; an error
                            ' here, such as a file that does not exist yet, is ignored, and the
                            ' copy below decides success.
                            Kill(strWordFileLetters)
                        Catch ex As Exception
                        End Try
                        '-------------------------------------------
                        FileCopy(strWordFileTempNew, strWordFileLetters)
                    Catch ex As Exception
                        MakeUVED_ALL_ENDPS_SELECTED = False
                        Beep()
                        MsgBox("Ошибка при копировании из каталога временных файлов файла " & vbNewLine & strWordFileTempNew & vbNewLine & "в каталог для писем и уведомлений в файл " & vbNewLine & strWordFileLetters & vbNewLine & ex.ToString, _
                               MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        Exit Function
                    End Try
                End If
                If rbtnPDF.Checked = True Then
                    Dim strTEMP_1 As String
                    strTEMP_1 = strWordFileLetters.Trim
                    ' Every ".DOC" in the path becomes ".PDF", and only that upper-case spelling
                    ' is matched: X.DOC becomes X.PDF.
                    strTEMP_1 = strTEMP_1.Replace(".DOC", ".PDF")
                    ' A failed PDF export shows a message and stops this row before it is logged.
                    If ExportWordDocToPDF(strWordFileTempNew, True, strTEMP_1) <> 0 Then
                        MsgBox("Ошибка при копировании из каталога временных файлов файла " & vbNewLine & strWordFileTempNew & vbNewLine & "в каталог для писем и уведомлений в файл " & vbNewLine & strTEMP_1, MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        MakeUVED_ALL_ENDPS_SELECTED = False
                        Exit Function
                    End If
                End If
            End If

            ' With saving to file turned off, strWordFileLetters is still empty, so an empty path
            ' is passed to WriteToLog.
            If chkboxToLog.Checked = True Then
                Dim strTEMP_1 As String = strWordFileLetters.Trim
                If rbtnPDF.Checked = True Then
                    strTEMP_1 = strTEMP_1.Replace(".DOC", ".PDF")
                End If
                If WriteToLog(intRowIndex, strTEMP_1.Trim) <> 0 Then
                    MakeUVED_ALL_ENDPS_SELECTED = False
                    Exit Function
                Else
                    ' DATE_MAKE is set in the grid only after the log write returned 0; nothing in
                    ' this code saves that cell.
                    GridDoc.Rows(intRowIndex).Cells("DATE_MAKE").Value = Date.Now
                End If
            End If

        Else
            MakeUVED_ALL_ENDPS_SELECTED = False
            Exit Function
        End If

        '-------------------------------------------
        Try
            ' A failed delete of the temp copy is ignored and does not turn the row into a
            ' failure. A DOC saved into the temp folder itself is the letter, so it stays.
            If Not (chkboxToFile.Checked AndAlso rbtnDOC.Checked AndAlso strWordFileTempNew.Trim = strWordFileLetters.Trim) Then
                Kill(strWordFileTempNew)
            End If
        Catch ex As Exception
        End Try
        '-------------------------------------------

        MakeUVED_ALL_ENDPS_SELECTED = True

    End Function

    ''' <summary>
    ''' Disables the settings, filter, content and action group boxes and the make button;
    ''' SetFormEnabled reverses exactly these five controls.
    ''' </summary>
    Private Sub SetFormDisabled()

        GbTuner.Enabled = False
        GbUslOtbora.Enabled = False
        GbContent.Enabled = False
        GBTypeDoing.Enabled = False

        btnMake.Enabled = False

    End Sub

    ''' <summary>
    ''' Enables the same five controls that SetFormDisabled turns off, with no check of row count or
    ''' audit rights.
    ''' </summary>
    Private Sub SetFormEnabled()

        GbTuner.Enabled = True
        GbUslOtbora.Enabled = True
        GbContent.Enabled = True
        GBTypeDoing.Enabled = True

        btnMake.Enabled = True

    End Sub

    ''' <summary>
    ''' Builds the letter for the current row in a preview folder and opens it in a viewer, with no
    ''' print, save or log step. The file is left in place, so the next preview of the same row
    ''' first deletes it.
    ''' </summary>
    Private Sub Preview()

        If GridDoc.CurrentRowIndex >= 0 Then

            Dim strWordFileTemplate As String = ""
            Dim strWordFileTempNew As String = ""

            ' Unlike MakeUVED_ALL_ENDPS_SELECTED, preview checks for an empty template folder
            ' before cutting off a trailing backslash.
            If TxtTemplatePath.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Не указан каталог с шаблонами писем.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, Text)
                BtnFolderTemplateBrowser.Focus()
                Return
            End If

            gPathTemplate = TxtTemplatePath.Text
            If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then
                gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)
            End If

            strWordFileTemplate = gPathTemplate & "\" & "TEMPLATE_UVED_ALL_ENDPS_181I.DOC"
            Try
                If File.Exists(strWordFileTemplate) = False Then
                    Beep()
                    MsgBox("Не найден файл с шаблоном письма:" & vbNewLine & strWordFileTemplate, MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    Exit Sub
                End If
            Catch ex As Exception
                Beep()
                MsgBox("Ошибка при поиске файла с шаблоном письма:" & vbNewLine & strWordFileTemplate & vbNewLine & ex.ToString, MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End Try

            'Предварительные действия
            If gPathTemp.Trim.Length = 0 Then
                Beep()
                MsgBox("Не найден каталог для временных файлов.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End If

            If gPathTemp.Substring(gPathTemp.Length - 1, 1) = "\" Then
                gPathTemp = gPathTemp.Substring(0, gPathTemp.Length - 1)
            End If

            Try
                ' A failure to create _Preview is ignored; the Exists check that follows then
                ' decides whether the subfolder is used.
                If Directory.Exists(gPathTemp & "\_Preview") = False Then
                    Directory.CreateDirectory(gPathTemp & "\_Preview")
                End If
            Catch ex As Exception
                'Если не удалось создать подкаталог, а он должен был отсутствовать,
                'то это уже никому не нужно сообщать.
            End Try

            If Directory.Exists(gPathTemp & "\_Preview") = True Then
                ' strDirPreview is only ever set here and never cleared, so once a _Preview folder
                ' was found it stays the target for later previews.
                strDirPreview = gPathTemp & "\" & "_Preview"
            End If

            Dim strDirPreview_Temp As String

            ' Falls back to the temp folder itself while strDirPreview is still empty.
            strDirPreview_Temp = IIf(strDirPreview.Trim.Length > 0, strDirPreview, gPathTemp)

            strWordFileTempNew = MakeFileNameUVED(GridDoc.CurrentRowIndex)
            strWordFileTempNew = strDirPreview_Temp & "\" & strWordFileTempNew

            ' Если уже был создан для этого письма каталог для просмотра,
            ' то требуется удалить предварительно созданный файл.
            Try
                ' Deletes a file left by an earlier preview of this row; a missing file throws and
                ' is ignored.
                Kill(strWordFileTempNew)
            Catch ex As Exception
            End Try

            Try
                FileCopy(strWordFileTemplate, strWordFileTempNew)
            Catch ex As Exception
                Beep()
                If File.Exists(strWordFileTempNew) = True Then
                    MsgBox("Внимание! Возможно письмо уже открыто на просмотр." & vbNewLine & vbNewLine & _
                           "Ошибка при копировании файла шаблона " & vbNewLine & _
                           strWordFileTemplate & vbNewLine & "в каталог для временных файлов в файл " & vbNewLine & strWordFileTempNew, _
                           MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Else
                    MsgBox("Ошибка при копировании файла шаблона " & vbNewLine & _
                           strWordFileTemplate & vbNewLine & "в каталог для временных файлов в файл " & vbNewLine & strWordFileTempNew & vbNewLine & ex.ToString, _
                           MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                End If
                Exit Sub
            End Try

            ' Uses the same replace and table-fill steps as letter making, so a preview matches
            ' the letter produced for that row.
            Set_Find_Replace_StuctArray(GridDoc.CurrentRowIndex)

            Dim iFlagErrorWord1 As Integer
            Dim iFlagErrorWord2 As Integer

            iFlagErrorWord2 = 0
            iFlagErrorWord1 = ReplaceInWordDocStruct(strWordFileTempNew, aStructReplWord, True)

            If iFlagErrorWord1 = 0 Then
                'Заполнение структуры таблиц
                Set_Find_FillTable_StuctArray(GridDoc.CurrentRowIndex)
                iFlagErrorWord2 = FillTableInWordDoc(strWordFileTempNew, aStructFillTableWord, True)
            End If

            If iFlagErrorWord1 = 0 And iFlagErrorWord2 = 0 Then
                ' The viewer is opened only when both Word steps returned 0; otherwise nothing is
                ' shown here.
                ShowByViewerFromReestr(strWordFileTempNew, Me.Handle, False)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds aStructReplWord for one grid row as placeholder and value pairs. Bank values come
    ''' from globals, client values from the row's formatted cells, and signer values from the
    ''' form's text boxes. It must run before ReplaceInWordDocStruct reads the array.
    ''' </summary>
    Private Sub Set_Find_Replace_StuctArray(ByVal intRowIndex As Integer)

        Dim strResidentNAME As String = ""
        Dim strResidentNAME_S As String = ""

        Dim strResidentTELEX As String = ""
        Dim strResidentINN As String = ""
        Dim strResidentKPP As String = ""
        Dim strResidentPostAdres As String = ""

        Dim strServiceOffice As String = ""

        Dim strCountPS As String = ""

        ' ReDim without Preserve throws away the pairs left by the previous row.
        ReDim aStructReplWord(0)

        ' Cells are read as formatted, trimmed text, so each value goes into the letter exactly as
        ' the grid shows it.
        strResidentNAME = GridDoc.Rows(intRowIndex).Cells("NAMER").FormattedValue.ToString.Trim
        strResidentNAME_S = GridDoc.Rows(intRowIndex).Cells("NAMER_S").FormattedValue.ToString.Trim
        strResidentTELEX = GridDoc.Rows(intRowIndex).Cells("TELEX").FormattedValue.ToString.Trim
        strResidentINN = GridDoc.Rows(intRowIndex).Cells("INN").FormattedValue.ToString.Trim
        strResidentKPP = GridDoc.Rows(intRowIndex).Cells("KPP").FormattedValue.ToString.Trim
        strResidentPostAdres = GridDoc.Rows(intRowIndex).Cells("POST_ADRESS").FormattedValue.ToString.Trim

        strServiceOffice = GridDoc.Rows(intRowIndex).Cells("SERVICE_OFFICE").FormattedValue.ToString.Trim

        strCountPS = GridDoc.Rows(intRowIndex).Cells("COUNT_PS").FormattedValue.ToString.Trim

        ReDim aStructReplWord(0)
        ' ReDim 18 gives indexes 0 to 18, and entries 0 to 17 are filled below.
        ReDim aStructReplWord(18)

        '----------------------------------------------

        aStructReplWord(0).FindString = "[полное наименование банка]"
        aStructReplWord(0).ReplString = gBankName.Trim

        aStructReplWord(1).FindString = "[краткое наименование банка]"
        aStructReplWord(1).ReplString = gBankName_S.Trim

        aStructReplWord(2).FindString = "[международное наименование банка]"
        aStructReplWord(2).ReplString = gBankName_F.Trim

        aStructReplWord(3).FindString = "[обслуживающий офис банка]"
        ' The service office comes from the row, unlike the other bank fields, which are the same
        ' for every letter.
        aStructReplWord(3).ReplString = strServiceOffice

        aStructReplWord(4).FindString = "[юридический адрес банка]"
        aStructReplWord(4).ReplString = gBankAdres.Trim

        aStructReplWord(5).FindString = "[почтовый адрес банка]"
        aStructReplWord(5).ReplString = gBankPostAdres.Trim

        '----------------------------------------------

        aStructReplWord(6).FindString = "[полное наименование клиента]"
        aStructReplWord(6).ReplString = strResidentNAME

        aStructReplWord(7).FindString = "[краткое наименование клиента]"
        aStructReplWord(7).ReplString = strResidentNAME_S

        aStructReplWord(8).FindString = "[базовый идентификатор клиента]"
        aStructReplWord(8).ReplString = strResidentTELEX

        aStructReplWord(9).FindString = "[ИНН клиента]"
        aStructReplWord(9).ReplString = strResidentINN

        aStructReplWord(10).FindString = "[КПП клиента]"
        aStructReplWord(10).ReplString = strResidentKPP

        aStructReplWord(11).FindString = "[почтовый адрес клиента]"
        aStructReplWord(11).ReplString = strResidentPostAdres

        '----------------------------------------------

        aStructReplWord(12).FindString = "[количество УК, включённых в письмо]"
        aStructReplWord(12).ReplString = strCountPS

        aStructReplWord(13).FindString = "[ответственное лицо, сформировавшее письмо]"
        ' The signer's name, position, date and phone are read from the text boxes for each row,
        ' so editing them mid-run changes later letters.
        aStructReplWord(13).ReplString = TxtFIO.Text.Trim

        aStructReplWord(14).FindString = "[должность ответственного лица, сформировавшего письмо]"
        aStructReplWord(14).ReplString = TxtDOLGNOST.Text.Trim

        aStructReplWord(15).FindString = "[дата формирования письма]"
        aStructReplWord(15).ReplString = TxtDATE_MAKE.Text.Trim

        aStructReplWord(16).FindString = "[текущая дата]"
        ' gBaseDate is formatted as two-digit day, two-digit month and four-digit year joined by
        ' dots, whatever the system culture is.
        aStructReplWord(16).ReplString = Format(gBaseDate, "dd.MM.yyyy")

        aStructReplWord(17).FindString = "[контактный телефон]"
        aStructReplWord(17).ReplString = txtTELEFON.Text.Trim

        '----------------------------------------------

    End Sub

#End Region

End Class
